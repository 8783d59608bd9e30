Imports System.Drawing

''' <summary>The rules that the features rest on: navigation, the DF unit, the map and the results.</summary>
Public Class NavigationTests
    ''' <summary>
    ''' One degree of latitude is 60 nm, and one of longitude at 40 N is 60 × cos 40 ≈ 45.96 nm.
    ''' Longitude counts westward, and the great-circle course to 79 W starts just north of east, at
    ''' 89.68.
    ''' </summary>
    <Fact> Public Sub DistBrgGivesNauticalMilesAndTheCourseEastAndWest()
        Dim dist, brg As Single
        DistBrg(40, 80, 41, 80, dist, brg)
        Assert.Equal(60.0F, dist, 3)
        DistBrg(40, 80, 40, 79, dist, brg)
        Assert.Equal(89.68F, brg, 2)
        DistBrg(40, 80, 40, 81, dist, brg)
        Assert.Equal(270.32F, brg, 2)
        Assert.Equal(45.96F, dist, 2)
    End Sub

    ''' <summary>
    ''' From the window 38–42 N, 78–82 W, a 4 nm step across an edge shifts the window 2 degrees
    ''' that way. For example, going north past 42 gives a top of 44.
    ''' </summary>
    <Theory>
    <InlineData(0, 41.99F, 80.0F, 44.0F, 82.0F)>
    <InlineData(180, 38.01F, 80.0F, 40.0F, 82.0F)>
    <InlineData(270, 40.0F, 81.99F, 42.0F, 84.0F)>
    <InlineData(90, 40.0F, 78.01F, 42.0F, 80.0F)>
    Public Sub LeavingAnEdgeShiftsTheWindowHalfItsSize(ByVal heading As Short, ByVal lat As Single, ByVal lon As Single, ByVal top As Single, ByVal west As Single)
        Scene(38.5, 78.5)
        AClat = lat : AClon = lon : ACh = heading
        MoveAC()
        Assert.Equal({top, west}, {mLat, mLon})
    End Sub

    ''' <summary>
    ''' 38.125 is 38 degrees 7.5 minutes, shown as 07: the minutes are whole and take two digits.
    ''' </summary>
    <Fact> Public Sub LL2StringGivesDegreesAndWholeMinutes()
        Assert.Equal("42" & Chr(186) & " 30'", LL2String(42.5))
        Assert.Equal("38" & Chr(186) & " 07'", LL2String(38.125))
    End Sub
End Class

Public Class DFTests
    ''' <summary>
    ''' The ELT bears about 37 from the aircraft. 37 − 315 = −278 folds to Right 82, and 37 − 135 =
    ''' −98 is Left 98.
    ''' </summary>
    <Theory>
    <InlineData(315, "Right 82 ")>
    <InlineData(135, "Left 98 ")>
    Public Sub RelativeBearingIsFoldedIntoPlusMinus180(ByVal heading As Short, ByVal label As String)
        Dim f = Scene(40.5, 79.5)
        Click(f.chkBearing)
        ACh = heading
        DF()
        Assert.StartsWith(label, f.lblBearing.Text)
    End Sub

    ''' <summary>
    ''' With the random factor off, the ELT is heard 91 nm due north but not at 93.
    ''' </summary>
    <Fact> Public Sub SignalIsHeardInsideTheThreshold()
        Dim f = Scene(40 + 91 / 60.0F, 79.999)
        Assert.True(fSignal)
        Assert.Equal(Color.Red, f.Signal1.BackColor)
        ELTlat = 40 + 93 / 60.0F
        DF()
        Assert.False(fSignal)
        Assert.Equal(Color.Black, f.Signal1.BackColor)
    End Sub

    ''' <summary>
    ''' Scene's ELT is out of hearing, so this is the first hearing. The 12 flown and the 37.7 nm to
    ''' go are kept when it is heard again.
    ''' </summary>
    <Fact> Public Sub OnlyTheFirstHearingIsRecorded()
        Scene(38.5, 78.5)
        ACdist = 12
        ELTlat = 40.5 : ELTlon = 79.5
        DF()
        Assert.Equal(12.0F, DFsig_start)
        Assert.Equal(37.7F, DFsig_togo, 1)
        ACdist = 20 : ELTlat = 40.2
        DF()
        Assert.Equal({12.0F, 37.7F}, {DFsig_start, CSng(Math.Round(DFsig_togo, 1))})
    End Sub

    ''' <summary>
    ''' Only a drop from heard to unheard counts; staying out of hearing adds nothing.
    ''' </summary>
    <Fact> Public Sub EachLossOfTheSignalIsCounted()
        Scene(40.5, 79.5)
        Dim lost = Lcount
        ELTlat = 30 : DF()
        ELTlat = 30 : DF()
        Assert.Equal(lost + 1, Lcount)
        ELTlat = 40.5 : DF()
        ELTlat = 30 : DF()
        Assert.Equal(lost + 2, Lcount)
    End Sub
End Class

Public Class MapTests
    ''' <summary>
    ''' Four hits at 41 N, a quarter of the way down the map, appear one by one as the miles flown
    ''' pass 10, 40 and 70. Each is found by a drawn pixel just right of its point.
    ''' </summary>
    <Theory>
    <InlineData(10, 1)>
    <InlineData(11, 2)>
    <InlineData(41, 3)>
    <InlineData(71, 4)>
    Public Sub SarsatHitsAppearAsTheSearchGoesOn(ByVal flown As Single, ByVal hits As Integer)
        Dim f = Scene(38.5, 78.5)
        ACdist = flown
        For i = 1 To 4
            SARhts(i, 1) = 81.5 - i * 0.5
            SARhts(i, 2) = 41
        Next
        Using bmp As New Bitmap(f.Pic1.Width, f.Pic1.Height), g = Graphics.FromImage(bmp)
            PlotSARhits(g)
            Dim drawn = Enumerable.Range(1, 4).Count(Function(i) bmp.GetPixel(CInt((82 - SARhts(i, 1)) / 4 * f.Pic1.Width) + 2, CInt(f.Pic1.Height / 4)).A > 0)
            Assert.Equal(hits, drawn)
        End Using
    End Sub

    ''' <summary>
    ''' Height stops at 32 going out and at 0.5 going in, so the fourth step does nothing.
    ''' </summary>
    <Fact> Public Sub ZoomStopsAtItsBounds()
        Scene(38.5, 78.5)
        For i = 1 To 4 : ZoomOut() : Next
        Assert.Equal(32.0F, mHgt)
        Scene(38.5, 78.5)
        For i = 1 To 4 : ZoomIn() : Next
        Assert.Equal({0.5F, 0.5F}, {mHgt, mWid})
    End Sub
End Class

Public Class ResultsTests
    ''' <summary>
    ''' With the ELT under the aircraft the score is the miles flown, and the rating ends the text
    ''' after ten spaces.
    ''' </summary>
    <Theory>
    <InlineData(11, "*** Command Pilot ***")>
    <InlineData(12, "** Mission Pilot **")>
    <InlineData(25, "* Observer *")>
    <InlineData(35, "!- Weekend Wonder -!")>
    <InlineData(55, "* * Are you ready for one yet? * *")>
    Public Sub ScoreGivesTheRating(ByVal flown As Single, ByVal rating As String)
        Scene(40, 80)
        ACdist = flown
        Dim text = BoxText(AddressOf Results)
        Assert.Contains("Your score is: " & flown & " ", text)
        Assert.EndsWith(vbCrLf & Space(10) & rating, text)
    End Sub

    <Fact> Public Sub NoDistanceFlownScores200AndANegativeScoreIsRaisedTo1()
        Scene(40, 80)
        Dim text = BoxText(AddressOf Results)
        Assert.Contains("You are right over the ELT!!", text)
        Assert.Contains("Your score is: 200 ", text)
        ' With DFsig_start at 30 and only 10 flown, the score would fall below 1, so it shows 1.
        ACdist = 10 : DFsig_start = 30
        Assert.Contains("Your score is: 1 ", BoxText(AddressOf Results))
    End Sub
End Class
