Imports System.Drawing

''' <summary>One test for each feature of the game, through the form's buttons, menus and keys.</summary>
Public Class FeatureTests
    ''' <summary>
    ''' N starts a new search: distance, heading, cruise speed, Show Bearing and the reveal go back
    ''' to their start values, the aircraft returns to the airport and the ELT gets a new random
    ''' site.
    ''' </summary>
    <Fact> Public Sub NewSearchKeyStartsAgain()
        Dim f = Scene(40.5, 79.5)
        Click(f.cmdUp)
        f.RadioButton2.Checked = True
        Click(f.chkBearing)
        BoxText(Sub() f.cmdReveal.PerformClick())
        Press("N"c)
        Assert.Equal(0.0F, ACdist)
        Assert.Equal("0", f.lblACdist.Text)
        Assert.Equal(0S, ACh)
        Assert.True(f.RadioButton1.Checked)
        Assert.Equal(4.0F, ACspd)
        Assert.False(f.chkBearing.Checked)
        Assert.False(ShowBearing)
        Assert.False(fReveal)
        Assert.True(f.cmdReveal.Enabled)
        Assert.Equal({APlat, APlon}, {AClat, AClon})
        Assert.NotEqual(40.5F, ELTlat)
    End Sub

    ''' <summary>
    ''' From 40 N heading north at cruise, one 4 nm step adds 4/60 of a degree, giving 40.0667.
    ''' </summary>
    <Fact> Public Sub ArrowsMoveAndTurnTheAircraft()
        Dim f = Scene(38.5, 78.5)
        Click(f.cmdUp)
        Assert.Equal(40.0667F, AClat, 4)
        Assert.Equal(80.0F, AClon)
        Assert.Equal("4", f.lblACdist.Text)
        Assert.Equal(LL2String(AClat) & " N", f.lblLat.Text)
        ' A turn also flies a step, and longitude counts westward, so the step at 315 takes it
        ' past 80.
        Click(f.cmdLeft)
        Assert.Equal("315", f.lblHeading.Text)
        Assert.True(AClon > 80)
        Click(f.cmdRight)
        ' Headings turn in 45-degree steps and wrap: 315 + 45 gives 0.
        Assert.Equal(0S, ACh)
        Click(f.cmdRight)
        Assert.Equal(45S, ACh)
        ' Four clicks of 4 nm each make 16.
        Assert.Equal(16.0F, ACdist)
    End Sub

    ''' <summary>
    ''' Search speed flies 1 nm a step and cruise 4, so the distance goes to 1 and then to 5.
    ''' </summary>
    <Fact> Public Sub SearchSpeedIsOneMileAStepAndCruiseFour()
        Dim f = Scene(38.5, 78.5)
        f.RadioButton2.Checked = True
        Click(f.cmdUp)
        Assert.Equal(1.0F, ACdist)
        f.RadioButton1.Checked = True
        Click(f.cmdUp)
        Assert.Equal(5.0F, ACdist)
    End Sub

    <Fact> Public Sub SignalLightIsRedWhileTheEltIsHeard()
        Dim f = Scene(40.5, 79.5)
        f.rbDF.Checked = True
        Click(f.cmdUp)
        Assert.Equal(Color.Red, f.Signal1.BackColor)
        Dim lost = Lcount
        ' Moving the ELT to 30 N puts it out of hearing: the light goes black and the loss is
        ' counted once.
        ELTlat = 30
        Click(f.cmdUp)
        Assert.Equal(Color.Black, f.Signal1.BackColor)
        Assert.Equal(lost + 1, Lcount)
    End Sub

    ''' <summary>
    ''' The ELT is half a degree north and east of 40 N 80 W, about 30 nm north and 23 nm east, so
    ''' it lies 37.7 nm away, 37 degrees right of the north heading.
    ''' </summary>
    <Fact> Public Sub ShowBearingLabelsTheMapAndTheResultsSayItHelped()
        Dim f = Scene(40.5, 79.5)
        Click(f.chkBearing)
        Assert.True(f.lblBearing.Visible)
        Assert.Equal("Right 37 / 37.7 nm", f.lblBearing.Text)
        Click(f.chkBearing)
        Assert.False(f.lblBearing.Visible)
        Click(f.chkBearing)
        Assert.True(f.lblBearing.Visible)
        Assert.Equal("Right 37 / 37.7 nm", f.lblBearing.Text)
        ' Using Show Bearing once is enough for the results to mention it.
        Assert.Contains("if you hadn't needed to use Show Bearing", BoxText(AddressOf Results))
    End Sub

    <Fact> Public Sub VorDmeShowsRadialAndDistanceWithin80Miles()
        Dim f = Scene(38.5, 78.5, 41, 81)
        ' The aircraft starts one 4 nm step south, so the step lands near 40.5 N 79.9 W: radial
        ' 121, 58.3 nm from the VOR at 41 N 81 W.
        AClat = 40.5 - 4 * 0.01667 : AClon = 79.9
        Click(f.cmdUp)
        Assert.Equal("121", f.lblVOR.Text)
        Assert.Equal("58.3", f.lblDME.Text)
        ' At 43 N the VOR is well past 80 nm, so both readouts show dashes.
        VORlat = 43
        Click(f.cmdUp)
        Assert.Equal("- -", f.lblVOR.Text)
        Assert.Equal("- -", f.lblDME.Text)
    End Sub

    ''' <summary>
    ''' With the ELT under the aircraft the score is the miles flown, 30, plus 10 for each of two
    ''' hints: 50.
    ''' </summary>
    <Fact> Public Sub EachHintAddsTenToTheScore()
        Dim f = Scene(40, 80)
        ACdist = 30
        f.cmdHint.PerformClick()
        f.mnuHint.PerformClick()
        Assert.Equal(2S, Hint)
        Assert.Contains("Your score is: 50 ", BoxText(AddressOf Results))
    End Sub

    <Fact> Public Sub RevealKeyDrawsTheEltAndShowsTheResults()
        Dim f = Scene(38.5, 78.5)
        ' The lower-case r reveals as well.
        Dim text = BoxText(Sub() Press("r"c))
        Assert.Equal("ELT Search Results", BoxTitle)
        Assert.StartsWith("You flew 0 miles looking for the ELT.", text)
        Assert.True(fReveal)
        Assert.True(f.imgELT.Visible)
        Assert.False(f.cmdReveal.Enabled)
    End Sub

    ''' <summary>
    ''' The start window is 4 degrees with its top-left at 42 N 82 W. Zooming in halves it around
    ''' the aircraft at 40 N 80 W, and minus doubles it back.
    ''' </summary>
    <Fact> Public Sub ZoomInCentresOnTheAircraftAndZoomOutDoubles()
        Dim f = Scene(38.5, 78.5)
        f.btnZoomIn.PerformClick()
        Assert.Equal({41.0F, 81.0F, 2.0F, 2.0F}, {mLat, mLon, mWid, mHgt})
        Press("-"c)
        Assert.Equal({42.0F, 82.0F, 4.0F, 4.0F}, {mLat, mLon, mWid, mHgt})
    End Sub

    ''' <summary>
    ''' mMode "G" means the grid is drawn. A lower-case key turns its view off and the upper-case
    ''' key turns it on.
    ''' </summary>
    <Fact> Public Sub ViewMenuAndKeysToggleWhatIsDrawn()
        Dim f = Scene(38.5, 78.5)
        f.mnuShowGrid.PerformClick()
        Assert.Equal({"", "False"}, {mMode, CStr(f.mnuShowGrid.Checked)})
        f.mnuShowGrid.PerformClick()
        Assert.Equal({"G", "True"}, {mMode, CStr(f.mnuShowGrid.Checked)})
        For Each item In {f.mnuShowSarsat, f.mnuELTicon, f.mnuShowAirport}
            item.PerformClick()
            Assert.False(item.Checked)
        Next
        Assert.Equal({False, False, False}, {fSARhits, fELTicon, fShowAirport})
        For Each item In {f.mnuShowSarsat, f.mnuELTicon, f.mnuShowAirport}
            item.PerformClick()
        Next
        Assert.Equal({True, True, True}, {fSARhits, fELTicon, fShowAirport})
        Press("g"c) : Press("s"c) : Press("v"c)
        Assert.Equal({"", "False", "False"}, {mMode, CStr(fSARhits), CStr(fVOR)})
        Press("G"c) : Press("S"c) : Press("V"c)
        Assert.Equal({"G", "True", "True"}, {mMode, CStr(fSARhits), CStr(fVOR)})
    End Sub

    ''' <summary>
    ''' Each keypad key pans half the 4-degree window, 2 degrees: 4 west, 8 north, 6 east, 2 south.
    ''' </summary>
    <Fact> Public Sub KeypadKeysPanHalfTheWindow()
        Scene(38.5, 78.5)
        Press("4"c)
        Press("8"c)
        Assert.Equal({44.0F, 84.0F}, {mLat, mLon})
        Press("6"c)
        Press("2"c)
        Assert.Equal({42.0F, 82.0F}, {mLat, mLon})
    End Sub

    <Fact> Public Sub AboutShowsNameAndVersion()
        Dim f = Game()
        Dim text = BoxText(Sub() f.mnuAbout.PerformClick())
        Assert.Equal("About", BoxTitle)
        Assert.StartsWith("ELT Search" & vbCrLf & "Version:" & GetType(Form1).Assembly.GetName.Version.ToString, text)
    End Sub

    ''' <summary>
    ''' The panels stack at the right edge. The map fills the rest less 4 pixels, above a strip of
    ''' cmdStart's height.
    ''' </summary>
    <Fact> Public Sub ResizeStacksThePanelsAtTheRight()
        Dim f = Game()
        f.Size = New Size(f.Width + 120, f.Height + 80)
        Assert.Equal(f.ClientSize.Width - f.frmControls.Width, f.frmControls.Left)
        Assert.Equal({f.frmControls.Left, f.frmControls.Left, f.frmControls.Left}, {f.frmDF.Left, f.frmVOR.Left, f.grpGPS.Left})
        Assert.Equal({f.frmControls.Bottom, f.frmDF.Bottom, f.frmVOR.Bottom}, {f.frmDF.Top, f.frmVOR.Top, f.grpGPS.Top})
        Assert.Equal(f.frmControls.Left - 4, f.Pic1.Width)
        Assert.Equal(f.ClientSize.Height - f.cmdStart.Height - 4, f.Pic1.Height)
    End Sub
End Class
