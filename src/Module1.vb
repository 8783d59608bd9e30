''' <summary>
''' Runs a game in which the player steers an aircraft over a latitude/longitude map to find a
''' hidden ELT by its signal. Module-level fields hold the map window, the positions of the ELT,
''' VOR, airport and aircraft, and the signal history. Initialize sets these fields, Locations
''' scatters the targets, and DrawMap redraws everything. Each MoveAC step moves the aircraft,
''' scrolls the window if needed and calls DrawMap, which refreshes pixel positions and the DF, DME
''' and compass panels before painting the map layers. Reveal ends a round by showing the ELT and
''' scoring it in Results, and Demo plays a round automatically. Longitudes are positive west, so
''' screen x grows as longitude falls.
''' </summary>
Module Module1
    ''' <summary>
    ''' Indexed by the 1 to 4 quadrant that Results derives from the absolute course to the ELT; a
    ''' course of exactly 0 leaves the index at 0.
    ''' </summary>
    Public Quadrant(4) As String
    ''' <summary>
    ''' Each unit adds 10 points to the Results score, where lower scores rate better.
    ''' </summary>
    Public Hint As Short
    ''' <summary>
    ''' Four points near the ELT, filled by Locations at rows 1 to 4: column 1 holds longitude and
    ''' column 2 holds latitude.
    ''' </summary>
    Public SARhts(4, 2) As Single
    ''' <summary>
    ''' When set, Results words the score as what the player would have earned without Show Bearing,
    ''' but it prints the same number.
    ''' </summary>
    Public ShowBearing As Boolean
    ''' <summary>
    ''' Value of ACdist at the first DF call that heard the ELT.
    ''' </summary>
    Public DFsig_start As Single
    ''' <summary>
    ''' When True, DF scales signal strength by a random factor between 0.9 and 1.1 on each call, so
    ''' the needle jitters.
    ''' </summary>
    Public fDFvaries As Boolean = True
    ''' <summary>
    ''' ELT range in nm at the first hearing. A value of 0 means not heard yet, which DF tests
    ''' before it records anything.
    ''' </summary>
    Public DFsig_togo As Single
    ''' <summary>
    ''' True when the last DF call found a strength above 0.1.
    ''' </summary>
    Public fSignal  As Boolean = False
    ''' <summary>
    ''' fVOR, fSARhits, fELTicon and fShowAirport each let their plot routine skip its layer when
    ''' False.
    ''' </summary>
    Public fVOR As Boolean = True
    Public fSARhits As Boolean = True
    Public fELTicon As Boolean = True
    Public fShowAirport As Boolean = True
    ''' <summary>
    ''' Map pixels per nautical mile, which is the picture height over mHgt*60 because one degree of
    ''' latitude is 60 nm; PlotVOR uses it to size a 10 nm ring.
    ''' </summary>
    Public PScale As Single
    ''' <summary>
    ''' Set by Reveal so that DrawMap plots the ELT; Initialize clears it.
    ''' </summary>
    Public fReveal As Boolean = False
    ''' <summary>
    ''' Map window: mLat and mLon are the top-left corner (north latitude, west longitude as a
    ''' positive number), and mWid and mHgt are the degrees spanned. Each lat/lon-to-pixel
    ''' conversion here is x = (mLon - lon) / mWid * width and y = (mLat - lat) / mHgt * height.
    ''' </summary>
    Public mLat, mLon, mWid, mHgt As Single
    ''' <summary>
    ''' DrawMap draws the grid only when this is "G".
    ''' </summary>
    Public mMode As String
    Public vmode As String
    ''' <summary>
    ''' Counts each change from signal to no signal seen by DF.
    ''' </summary>
    Public Lcount As Integer
    ''' <summary>
    ''' True while the previous DF call heard the signal; DF compares it with fSignal to detect a
    ''' gain or a loss of signal.
    ''' </summary>
    Public LostSignal_flag As Boolean
    ''' <summary>
    ''' The lat/lon pairs are the state; DrawMap rederives each x/y pair from them and the current
    ''' window.
    ''' </summary>
    Public ELTx, ELTy As Short
    Public ELTlat, ELTlon As Single
    Public APx, APy As Short
    Public APlat, APlon As Single
    Public VORx, VORy As Short
    Public VORlat, VORlon As Single
    Public ACx, ACy As Short
    Public AClat, AClon As Single
    ''' <summary>
    ''' ACh is the heading in degrees clockwise from north; MoveAC, DF and PlotAC read it.
    ''' </summary>
    Public ACh, ACs As Short
    ''' <summary>
    ''' Nautical miles moved per MoveAC call.
    ''' </summary>
    Public ACspd As Single
    ''' <summary>
    ''' Total nm flown, used for the SAR point thresholds and for scoring.
    ''' </summary>
    Public ACdist As Single

    ''' <summary>
    ''' Waits T milliseconds while pumping window messages, so the form keeps repainting and
    ''' responding. Timer counts seconds, so T is converted first; because T is ByRef, a variable
    ''' passed in comes back divided by 1000.
    ''' </summary>
    Public Sub Delay(ByRef T As Double)
        Dim start As Double
        T = T / 1000
        start = Timer
        Do
            Call System.Windows.Forms.Application.DoEvents()
        Loop Until Timer > start + T
    End Sub
    Public Sub MoveAC()
        Form1.DefInstance.lPopup.Hide()
        ' One minute of latitude is one nm, so ACspd*0.01667 degrees moves ACspd nm. Example:
        ' ACspd 4 at heading 90 gives cos 0 and sin 1, so latitude is unchanged and west longitude
        ' falls by about 0.0667, moving the aircraft east.
        AClat = AClat + ACspd * 0.01667 * Math.Cos(ACh * Math.PI / 180)
        AClon = AClon - ACspd * 0.01667 * Math.Sin(ACh * Math.PI / 180)
        ' ACdist grows by the nominal step, not by a measured great-circle distance.
        ACdist = ACdist + ACspd
        Form1.DefInstance.lblACdist.Text = Format(ACdist, "###.#")
        ' If the aircraft leaves the window on any side, the window shifts half its size that way.
        ' Example: mLat 42, mHgt 4 and the aircraft at 42.05 give mLat 44.
        If AClat > mLat Then mLat = mLat + mHgt / 2
        If AClat < mLat - mHgt Then mLat = mLat - mHgt / 2
        If AClon > mLon Then mLon = mLon + mWid / 2
        If AClon < mLon - mWid Then mLon = mLon - mWid / 2
        ACx = (mLon - AClon) / mWid * Form1.DefInstance.Pic1.Width
        ACy = (mLat - AClat) / mHgt * Form1.DefInstance.Pic1.Height
        ' DrawMap recomputes every pixel position from the new window and refreshes all the
        ' panels.
        DrawMap()
    End Sub
    ''' <summary>
    ''' Distance and bearing between the screen points (a1,b1) and (a2,b2), with the distance being
    ''' the pixel length divided by dscale. Screen y grows downward, so 90 plus the arctangent of
    ''' dy/dx makes "right" 90 and "up" 0, and a negative dx adds 180. Example: (0,0) to (-10,0)
    ''' gives atan 0, then 90, plus 180, which is 270.
    ''' </summary>
    Public Sub DA(ByRef a1 As Short, ByRef b1 As Short, ByRef a2 As Short, ByRef b2 As Short, ByRef dscale As Short, ByRef dist As Single, ByRef brg As Single)
        Dim a, b, c As Single
        Dim X As Single
        a = a1
        b = b1
        X = a2
        Dim y As Single
        y = b2
        ' Both outputs are forced to 0 only when all four coordinates are zero; two identical
        ' nonzero points give dist 0 and brg 90.
        If a = 0 And X = 0 And b = 0 And y = 0 Then
            dist = 0
            brg = 0
        Else
            c = System.Math.Sqrt((X - a) ^ 2 + (y - b) ^ 2)
            dist = c / dscale
            ' Nudges a zero dx so that the division is defined. A point straight above then gives
            ' an arctangent near -90 and brg 0.
            If (X - a) = 0 Then X = X + 0.0001
            brg = 90 + 57.29577951308232 * Math.Atan((y - b) / (X - a))
            If (X - a) < 0 Then brg = brg + 180
            If brg < 0 Then brg = brg + 360
        End If
    End Sub
    ''' <summary>
    ''' Great-circle distance in nm and the initial course from point 1 to point 2, with longitudes
    ''' positive west. h is the central angle from the spherical law of cosines, and 3437.7387 nm
    ''' per radian makes one degree 60 nm, so 42 N to 43 N on one meridian is 60 nm.
    ''' </summary>
    Public Sub DistBrg(ByRef Lat1 As Single, ByRef Lon1 As Single, ByRef Lat2 As Single, ByRef Lon2 As Single, ByRef dist As Single, ByRef brg As Single)
        Dim a, b, c, d, e As Single
        Dim h, g, f, j As Single
        a = Lat1 / 57.2957795
        b = Lon1 / 57.2957795
        c = Lat2 / 57.2957795
        d = Lon2 / 57.2957795
        h = Math.Acos(Math.Sin(a) * Math.Sin(c) + Math.Cos(a) * Math.Cos(c) * Math.Cos(b - d))
        dist = h * 3437.7387
        ' With west-positive longitude, sin(lon2 - lon1) < 0 means point 2 lies east, so the
        ' course is acos(j) in 0 to 180; otherwise it is 360 minus that, which covers the western
        ' half.
        If Math.Sin(d - b) < 0 Then
            f = Math.Sin(c) - Math.Sin(a) * Math.Cos(h)
            g = Math.Cos(a) * Math.Sin(h)
            ' When the points coincide, h is 0 and j divides 0 by 0, so only dist is usable;
            ' Results prints the bearing only when the distance is nonzero.
            j = f / g
            ' This expression equals acos(j), where j is the cosine of the course.
            e = Math.Atan(-j / Math.Sqrt(-j * j + 1)) + Math.PI / 2
        Else
            f = Math.Sin(c) - Math.Sin(a) * Math.Cos(h)
            g = Math.Cos(a) * Math.Sin(h)
            j = f / g
            e = 2 * Math.PI - (Math.Atan(-j / Math.Sqrt(-j * j + 1)) + Math.PI / 2)
        End If
        brg = e * 57.2957795
    End Sub
    ''' <summary>
    ''' Updates the DF panel for the current aircraft and ELT positions. It computes the relative
    ''' bearing and the strength, draws either a left/right needle or a strength meter depending on
    ''' the radio button, lights Signal1, records the first hearing, refreshes the bearing label,
    ''' and plays the ELT sound when the signal returns.
    ''' </summary>
    Public Sub DF()
        Dim w As Drawing.Pen
        Dim w2 As Drawing.Pen
        Dim DF_string As String
        Dim DF_ELT, DF_ELT_dist, DF_error, DF_Pointer, DF_strength As Single
        Dim DF_mid As Integer
        Dim gPic As Drawing.Graphics
        gPic = Form1.DefInstance.PicDf.CreateGraphics()
        w = New Drawing.Pen(Drawing.Color.Red)
        w2 = New Drawing.Pen(Drawing.Color.Blue)
        Dim r As Single
        If fDFvaries Then
            r = 0.9 + 0.2 * Rnd()
        Else
            r = 1
        End If
        DistBrg(AClat, AClon, ELTlat, ELTlon, DF_ELT_dist, DF_ELT)
        ' Relative bearing of the ELT, folded into -180..180 with negative meaning left. Example:
        ' a course of 350 at heading 10 gives 340, then -20, so the label reads Left 20.
        DF_error = DF_ELT - ACh
        If DF_error < 0 Then DF_error = DF_error + 360
        If DF_error > 180 Then DF_error = DF_error - 360
        ' Strength falls by a factor of e every 40 nm, about 0.37 at 40 nm. It crosses the 0.1
        ' hearing threshold near 92 nm with r = 1, and between about 88 and 96 nm across the
        ' random range.
        DF_strength = Math.Exp(-DF_ELT_dist / 40) * r

        DF_mid = Form1.DefInstance.PicDf.Width / 2
        gPic.Clear(Drawing.Color.Gray)
        If Form1.DefInstance.rbDF.Checked Then
            w2.Width = 4
            gPic.DrawRectangle(w2, DF_mid - 2, 0, 4, Form1.DefInstance.PicDf.Height)
            ' The needle offset is strength times the sine of the error, at most 0.48 of the width
            ' from the centre. An ELT dead ahead or dead astern therefore centres the needle.
            DF_Pointer = DF_strength * Math.Sin(Math.PI * DF_error / 180) * 0.48
            DF_Pointer = DF_mid + DF_Pointer * Form1.DefInstance.PicDf.Width
            w.Width = 2
            gPic.DrawRectangle(w, DF_Pointer - 1, 0, 2, Form1.DefInstance.PicDf.Height)

        End If

        If Form1.DefInstance.rbSignal.Checked Then
            Dim r_height As Integer
            ' Two lines from the left corners meet at the right middle to form a wedge. The red
            ' bar moves right in proportion to strength, up to 0.98 of the width.
            r_height = Form1.DefInstance.PicDf.ClientRectangle.Height / 2 - 1
            gPic.DrawLine(w2, 0, 0, Form1.DefInstance.PicDf. _
         ClientRectangle.Width, r_height)
            gPic.DrawLine(w2, 0, Form1.DefInstance.PicDf. _
         ClientRectangle.Height - 2, Form1.DefInstance.PicDf.ClientRectangle.Width, r_height)
            DF_Pointer = DF_strength * Form1.DefInstance.PicDf.ClientRectangle.Width * 0.98
            w.Width = 2
            gPic.DrawRectangle(w, DF_Pointer - 1, 0, 2, Form1.DefInstance.PicDf.Height)
        End If
        If Math.Abs(DF_strength) > 0.1 Then
            Form1.DefInstance.Signal1.BackColor = Drawing.Color.Red
            ' Both statements after Then are conditional. DFsig_togo = 0 means not yet heard, so
            ' only the first hearing is recorded, with its track distance and range.
            If DFsig_togo = 0 Then DFsig_start = ACdist : DFsig_togo = DF_ELT_dist
            fSignal = True
        Else
            Form1.DefInstance.Signal1.BackColor = Drawing.Color.Black
            fSignal = False
        End If
        ' The label is rewritten only while chkBearing is checked, so it keeps its last text when
        ' unchecked.
        If Form1.DefInstance.chkBearing.Checked Then
            DF_string = ""
            If DF_error < 0 Then DF_string = "Left "
            If DF_error > 0 Then DF_string = "Right "
            If DF_error = 0 Then DF_string = "Forward or Aft "
            DF_string = DF_string & Format(Math.Abs(DF_error), "###")
            DF_string = DF_string & " / " & Format(DF_ELT_dist, "##0.0 nm")
            Form1.DefInstance.lblBearing.Text = DF_string
        End If

        ' LostSignal_flag keeps its value between calls. The ELT sound plays on each change from
        ' no signal to signal, and Lcount counts each loss. Initialize resets both.
        If Not LostSignal_flag Then
            If fSignal Then
                LostSignal_flag = True
                PlayElt()
            End If
        Else
            If Not fSignal Then
                LostSignal_flag = False
                Lcount = Lcount + 1
            End If
        End If

        ' The pens and the Graphics from CreateGraphics are disposed on each call, because DF runs
        ' on every redraw.
        w.Dispose()
        w2.Dispose()
        gPic.Dispose()
    End Sub
    ''' <summary>
    ''' Draws a bar one fifth of the map width along the bottom and labels it with a fifth of mWid
    ''' degrees times 60 nm. Example: mWid 4 gives 48 nm. Int drops any fraction before formatting.
    ''' </summary>
    Public Sub PlotScale(ByVal gpic1 As Drawing.Graphics, ByVal sPen As Drawing.Pen, ByVal sBrush As Drawing.Brush, ByVal sFont As Drawing.Font)
        Dim ydw As Single
        Dim dw As Single
        Dim nm As Single
        ydw = Form1.DefInstance.Pic1.ClientRectangle.Height - 4
        dw = Form1.DefInstance.Pic1.Width / 5
        gpic1.DrawLine(sPen, 2, ydw, dw + 2, ydw)
        nm = (dw / Form1.DefInstance.Pic1.Width) * mWid * 60
        gpic1.DrawString(Format(Int(nm), "##.# nm"), sFont, sBrush, 15, ydw - 12)
    End Sub
    ''' <summary>
    ''' Draws dashed latitude and longitude lines with degree-minute labels, stepping from a rounded
    ''' start down across the window.
    ''' </summary>
    Public Sub PlotGrid(ByVal gpic1 As Drawing.Graphics, ByVal sPen As Drawing.Pen, ByVal sFont As Drawing.Font)
        Dim gBrush As Drawing.SolidBrush
        gBrush = New Drawing.SolidBrush(Drawing.Color.Gray)
        Dim w As Drawing.Pen
        Dim gridStep, picwid, pichgt, dLat, dLon, ilat, ilon As Single
        picwid = Form1.DefInstance.Pic1.Width
        pichgt = Form1.DefInstance.Pic1.Height
        Dim xper = picwid / mWid
        Dim yper = pichgt / mHgt
        ' The step is 0.5 degree when the window is under 1 degree tall, 1 degree from 1 up to 8,
        ' and 5 degrees above 8; the last test overrides the second. In the 5-degree case lines
        ' sit on 5s: mLat 48 with mHgt 16 gives a start of 45 and lines at 45, 40, 35 and 30.
        If mHgt < 1 Then
            gridStep = 0.5
            dLat = Int(mLat)
            dLon = Int(mLon)
        End If
        If mHgt >= 1 Then
            gridStep = 1
            dLat = Int(mLat)
            dLon = Int(mLon)
        End If
        If mHgt > 8 Then
            gridStep = 5
            dLat = 10 * Int(mLat / 10) + 5
            dLon = 10 * Int(mLon / 10) + 5
        End If
        w = New Drawing.Pen(Drawing.Color.LightGray)
        w.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        ' The loops count downward because latitude and west longitude both fall across the
        ' screen. Int keeps the start at or beyond the top/left edge in the finer cases.
        For ilat = dLat To (dLat - mHgt) Step -gridStep
            gpic1.DrawLine(w, 0, (mLat - ilat) * yper, picwid, (mLat - ilat) * yper)
            ' Each label sits 12 px above its line.
            gpic1.DrawString(LL2String(ilat), sFont, gBrush, 0, ((mLat - ilat) * yper) - 12)
        Next
        For ilon = dLon To (dLon - mWid) Step -gridStep
            gpic1.DrawLine(w, (mLon - ilon) * xper, 0, (mLon - ilon) * xper, pichgt)
            gpic1.DrawString(LL2String(ilon), sFont, gBrush, (mLon - ilon) * xper, 0)
        Next
        w.Dispose()
        gBrush.Dispose()
    End Sub
    ''' <summary>
    ''' More of the four points appear as ACdist grows: 1 up to 10 nm, 2 beyond 10, 3 beyond 40, and
    ''' all 4 beyond 70. Each point is a 4 px circle whose top-left corner is at the point.
    ''' </summary>
    Public Sub PlotSARhits(ByVal gpic As Drawing.Graphics)

        Dim istop, i, x, y As Integer
        Dim w As Drawing.Pen
        If Not fSARhits Then Exit Sub
        w = New Drawing.Pen(Drawing.Color.Orange)
        w.Width = 2
        If ACdist <= 10 Then istop = 1
        If ACdist > 10 Then istop = 2
        If ACdist > 40 Then istop = 3
        If ACdist > 70 Then istop = 4
        For i = 1 To istop
            x = (mLon - SARhts(i, 1)) / mWid * Form1.DefInstance.Pic1.Width
            y = (mLat - SARhts(i, 2)) / mHgt * Form1.DefInstance.Pic1.Height
            gpic.DrawEllipse(w, x, y, 4, 4)
        Next
        w.Dispose()

    End Sub
    ''' <summary>
    ''' Shows the distance from the VOR to the aircraft and the course from the VOR, which is the
    ''' radial the aircraft is on. Beyond 80 nm both labels show dashes.
    ''' </summary>
    Public Sub DME()
        Dim DME_dist, DME_brg As Single
        DistBrg(VORlat, VORlon, AClat, AClon, DME_dist, DME_brg)
        If DME_dist < 80 Then
            Form1.DefInstance.lblDME.Text = Format(DME_dist, "###0.0")
            Form1.DefInstance.lblVOR.Text = Format(DME_brg, "000")
        Else
            Form1.DefInstance.lblDME.Text = "- -"
            Form1.DefInstance.lblVOR.Text = "- -"
        End If
    End Sub
    ''' <summary>
    ''' Places the ELT, VOR and airport at random inside the current window, starts the aircraft at
    ''' the airport, and scatters the four SAR points around the ELT. Each coordinate is mLat or
    ''' mLon minus up to 95% of the span, so targets stay out of the last 5% at the bottom and
    ''' right.
    ''' </summary>
    Public Sub Locations()
        ' Randomize reseeds the generator from the system timer, so each round differs.
        Randomize()
        Form1.DefInstance.imgELT.Visible = False
        ELTlat = mLat - 0.95 * Rnd() * mHgt
        ELTlon = mLon - 0.95 * Rnd() * mWid
        ELTx = ((mLon - ELTlon) / mWid) * Form1.DefInstance.Pic1.Width
        ELTy = ((mLat - ELTlat) / mHgt) * Form1.DefInstance.Pic1.Height
        VORlat = mLat - 0.95 * Rnd() * mHgt
        VORlon = mLon - 0.95 * Rnd() * mWid
        VORx = ((mLon - VORlon) / mWid) * Form1.DefInstance.Pic1.Width
        VORy = ((mLat - VORlat) / mHgt) * Form1.DefInstance.Pic1.Height
        APlat = mLat - 0.95 * Rnd() * mHgt
        APlon = mLon - 0.95 * Rnd() * mWid
        APx = ((mLon - APlon) / mWid) * Form1.DefInstance.Pic1.Width
        APy = ((mLat - APlat) / mHgt) * Form1.DefInstance.Pic1.Height
        ACx = APx
        ACy = APy
        AClat = APlat
        AClon = APlon
        Dim i As Short
        ' The two branches mirror each other. In both, the offset bounds shrink from point 1 to
        ' point 4 (longitude 4, 3, 2, 1 degrees; latitude 1, 0.8, 0.5, 0.2) and alternate sides,
        ' so the points PlotSARhits reveals later are held nearer the ELT.
        If Rnd() < 0.5 Then
            i = 1
            SARhts(i, 1) = ELTlon - 4 * Rnd()
            SARhts(i, 2) = ELTlat + 1 * Rnd()
            i = 2
            SARhts(i, 1) = ELTlon + 3 * Rnd()
            SARhts(i, 2) = ELTlat - 0.8 * Rnd()
            i = 3
            SARhts(i, 1) = ELTlon - 2 * Rnd()
            SARhts(i, 2) = ELTlat + 0.5 * Rnd()
            i = 4
            SARhts(i, 1) = ELTlon + 1 * Rnd()
            SARhts(i, 2) = ELTlat - 0.2 * Rnd()
        Else
            i = 1
            SARhts(i, 1) = ELTlon + 4 * Rnd()
            SARhts(i, 2) = ELTlat - 1 * Rnd()
            i = 2
            SARhts(i, 1) = ELTlon - 3 * Rnd()
            SARhts(i, 2) = ELTlat + 0.8 * Rnd()
            i = 3
            SARhts(i, 1) = ELTlon + 2 * Rnd()
            SARhts(i, 2) = ELTlat - 0.5 * Rnd()
            i = 4
            SARhts(i, 1) = ELTlon - 1 * Rnd()
            SARhts(i, 2) = ELTlat + 0.2 * Rnd()
        End If
    End Sub
    ''' <summary>
    ''' Full redraw: recomputes all pixel positions from the current window, refreshes the
    ''' instrument panels, then paints the map layers.
    ''' </summary>
    Public Sub DrawMap()

        ' mHgt is 0 until Initialize sets the window; exiting here avoids dividing by it below.
        If mHgt = 0 Then Exit Sub
        Dim w, w2, w3 As Drawing.Pen
        Dim gbru As Drawing.SolidBrush
        Dim fnt1 As Drawing.Font
        Dim gPic1 As Drawing.Graphics
        gPic1 = Form1.DefInstance.Pic1.CreateGraphics()
        w = New Drawing.Pen(Drawing.Color.Black)
        w2 = New Drawing.Pen(Drawing.Color.Blue)
        w3 = New Drawing.Pen(Drawing.Color.Red)
        gbru = New Drawing.SolidBrush(Drawing.Color.Black)
        fnt1 = New Drawing.Font("Arial", 8)


        ' Positions are recomputed because MoveAC, ZoomIn and ZoomOut change the window without
        ' updating them.
        ELTx = ((mLon - ELTlon) / mWid) * Form1.DefInstance.Pic1.Width
        ELTy = ((mLat - ELTlat) / mHgt) * Form1.DefInstance.Pic1.Height
        ACx = ((mLon - AClon) / mWid) * Form1.DefInstance.Pic1.Width
        ACy = ((mLat - AClat) / mHgt) * Form1.DefInstance.Pic1.Height
        VORx = ((mLon - VORlon) / mWid) * Form1.DefInstance.Pic1.Width
        VORy = ((mLat - VORlat) / mHgt) * Form1.DefInstance.Pic1.Height
        APx = ((mLon - APlon) / mWid) * Form1.DefInstance.Pic1.Width
        APy = ((mLat - APlat) / mHgt) * Form1.DefInstance.Pic1.Height

        PScale = Form1.DefInstance.Pic1.Height / (mHgt * 60)


        ' DF, DME and DrawCompass draw on their own controls or labels, so clearing Pic1 below
        ' does not affect them.
        DF()
        DME()
        DrawCompass()


        Form1.DefInstance.lblLat.Text = LL2String(AClat) & " N"
        Form1.DefInstance.lblLon.Text = LL2String(AClon) & " W"
        'Begin drawing
        gPic1.Clear(Drawing.Color.White)
        ' Layers paint in order on the white background, with the aircraft last so that it sits on
        ' top.
        If mMode = "G" Then PlotGrid(gPic1, w, fnt1)
        PlotScale(gPic1, w, gbru, fnt1)
        PlotAirports(gPic1)
        PlotVOR(gPic1, w, w2, gbru, fnt1)
        PlotSARhits(gPic1)
        ' The ELT is drawn only after Reveal sets fReveal.
        If fReveal Then PlotELT(gPic1, w, w3)
        PlotAC(gPic1, gbru, w3)
        w.Dispose()
        w2.Dispose()
        w3.Dispose()
        gbru.Dispose()
        fnt1.Dispose()
        gPic1.Dispose()
    End Sub
    ''' <summary>
    ''' Plays elt.wav from the application's base folder through the Sound.PlaySound wrapper with
    ''' flags 1.
    ''' </summary>
    Public Sub PlayElt()
        Dim flags As Integer
        Dim fn As String
        flags = 1
        fn = AppDomain.CurrentDomain.BaseDirectory & "elt.wav"
        Sound.PlaySound(fn, 0, flags)
    End Sub
    ''' <summary>
    ''' Draws the aircraft for the eight 45-degree headings, where 360 draws like 0. Any other ACh
    ''' draws no symbol, but the heading label is still set.
    ''' </summary>
    Public Sub PlotAC(ByVal gpic1 As Drawing.Graphics, abrush As Drawing.Brush, aPen As Drawing.Pen)
        ''' put up aircraft symbol and heading text
        ACx = ((mLon - AClon) / mWid) * Form1.DefInstance.Pic1.Width
        ACy = ((mLat - AClat) / mHgt) * Form1.DefInstance.Pic1.Height
        aPen.Width = 2
        Select Case ACh
            Case 0, 360
                ' In each case the first line is the fuselage, the long crossbar toward the nose
                ' is the wing, and the short bar at the other end is the tail.
                gpic1.DrawLine(aPen, ACx, ACy - 9, ACx, ACy + 10)
                gpic1.DrawLine(aPen, ACx - 8, ACy - 3, ACx + 8, ACy - 3)
                gpic1.DrawLine(aPen, ACx - 3, ACy + 8, ACx + 3, ACy + 8)
            Case 45
                gpic1.DrawLine(aPen, ACx - 10, ACy + 10, ACx + 4, ACy - 4)
                gpic1.DrawLine(aPen, ACx - 5, ACy - 5, ACx + 5, ACy + 5)
                gpic1.DrawLine(aPen, ACx - 11, ACy + 6, ACx - 6, ACy + 11)
            Case 90
                gpic1.DrawLine(aPen, ACx - 10, ACy, ACx + 9, ACy)
                gpic1.DrawLine(aPen, ACx + 4, ACy - 8, ACx + 4, ACy + 8)
                gpic1.DrawLine(aPen, ACx - 7, ACy - 3, ACx - 7, ACy + 3)
            Case 135
                gpic1.DrawLine(aPen, ACx - 10, ACy - 10, ACx + 4, ACy + 4)
                gpic1.DrawLine(aPen, ACx - 5, ACy + 5, ACx + 5, ACy - 5)
                gpic1.DrawLine(aPen, ACx - 10, ACy - 5, ACx - 5, ACy - 10)
            Case 180
                gpic1.DrawLine(aPen, ACx, ACy - 9, ACx, ACy + 10)
                gpic1.DrawLine(aPen, ACx - 8, ACy + 6, ACx + 8, ACy + 6)
                gpic1.DrawLine(aPen, ACx - 3, ACy - 5, ACx + 3, ACy - 5)
            Case 225
                gpic1.DrawLine(aPen, ACx - 4, ACy + 4, ACx + 10, ACy - 10)
                gpic1.DrawLine(aPen, ACx - 5, ACy - 5, ACx + 5, ACy + 5)
                gpic1.DrawLine(aPen, ACx + 10, ACy - 5, ACx + 5, ACy - 10)
            Case 270
                gpic1.DrawLine(aPen, ACx - 9, ACy, ACx + 10, ACy)
                gpic1.DrawLine(aPen, ACx - 4, ACy - 8, ACx - 4, ACy + 8)
                gpic1.DrawLine(aPen, ACx + 7, ACy - 3, ACx + 7, ACy + 3)
            Case 315
                gpic1.DrawLine(aPen, ACx + 10, ACy + 10, ACx - 4, ACy - 4)
                gpic1.DrawLine(aPen, ACx - 5, ACy + 5, ACx + 5, ACy - 5)
                gpic1.DrawLine(aPen, ACx + 10, ACy + 5, ACx + 5, ACy + 10)
        End Select
        Form1.DefInstance.lblHeading.Text = CStr(ACh)
    End Sub
    ''' <summary>
    ''' Marks the ELT with a black cross whose arms reach 3% of the map height from the centre, plus
    ''' a red ring half that length across. Example: a height of 480 gives 14.4 px arms and a 7.2 px
    ''' ring.
    ''' </summary>
    Public Sub PlotELT(ByVal gpic1 As Drawing.Graphics, ByVal blkpen As Drawing.Pen, ByVal redpen As Drawing.Pen)
        Dim x, y As Single
        Dim ringHeight As Single
        Dim Xd, Yd, crossSize, ringWidth As Single
        Xd = ELTx
        Yd = ELTy
        crossSize = Form1.DefInstance.Pic1.ClientRectangle.Height * 0.03
        ringWidth = crossSize * 0.5
        ringHeight = crossSize * 0.5
        gpic1.DrawLine(blkpen, Xd + crossSize, Yd, Xd - crossSize, Yd)
        gpic1.DrawLine(blkpen, Xd, Yd + crossSize, Xd, Yd - crossSize)
        gpic1.DrawEllipse(redpen, Xd - ringWidth / 2, Yd - ringHeight / 2, ringWidth, ringHeight)
        ' handle the ELT icon
        If fELTicon Then
            ' The icon is moved 32 px plus crossSize from the ELT toward the map centre on each
            ' axis, keeping it on the visible side. Math.Sign gives 0 when the ELT is exactly on a
            ' centre line, which leaves the icon on that line.
            x = Xd + (32 + crossSize) * Math.Sign((Form1.DefInstance.Pic1.ClientRectangle.Width / 2) - Xd)
            y = Yd + (32 + crossSize) * Math.Sign((Form1.DefInstance.Pic1.ClientRectangle.Height / 2) - Yd)
            Form1.DefInstance.imgELT.Left = x
            Form1.DefInstance.imgELT.Top = y
            Form1.DefInstance.imgELT.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Builds the end-of-round report and shows it in a message box. The report gives the miss
    ''' distance and bearing, the ELT's VOR radial, its distance from the airport, when it was first
    ''' heard, the signal losses, two remarks, and a score with a rank.
    ''' </summary>
    Public Sub Results()
        Dim r As String
        Dim DF_ELT, alpha_error, VOR_dist, DF_ELT_dist As Single
        Dim dBear, ELT_A_dist As Single
        Dim extra_dist, rating As Single
        Dim APbrg As Single
        Dim iQuadrant As Short

        'What is the ELT bearing, relative to our location
        DistBrg(AClat, AClon, ELTlat, ELTlon, DF_ELT_dist, DF_ELT)
        'what is angular difference of where we were pointed
        If DF_ELT > 0 Then iQuadrant = 1
        If DF_ELT > 90 Then iQuadrant = 2
        If DF_ELT > 180 Then iQuadrant = 3
        If DF_ELT > 270 Then iQuadrant = 4
        ' alpha_error is the bearing from the nose, 0 to 360 clockwise, unlike the -180..180 form
        ' that DF shows. Example: a course of 350 at heading 10 gives -20, then 340.
        alpha_error = DF_ELT - ACh
        If alpha_error < 0 Then alpha_error = alpha_error + 360
        'What is the VOR DME bearing, from our location
        DistBrg(VORlat, VORlon, ELTlat, ELTlon, VOR_dist, dBear)

        r = "You flew " & Format(ACdist, "##0") & " miles looking for the ELT."
        If DF_ELT_dist <> 0 Then
            r = r & vbCrLf & "It is on a bearing of " & Format(alpha_error, "###")
            r = r & " degrees" & vbCrLf & "and " & Format(DF_ELT_dist, "##0.0") & " nm , " & Quadrant(iQuadrant) & " of your location."
        Else
            r = r & vbCrLf & "You are right over the ELT!!"
        End If
        r = r & vbCrLf
        ' dBear is the course from the VOR to the ELT, which is the radial the ELT lies on.
        r = r & vbCrLf & "It is " & Format(VOR_dist, "##0.#") & " nm out on the "
        r = r & Format(dBear, "###") & " degree radial of the VOR."
        r = r & vbCrLf
        DistBrg(APlat, APlon, ELTlat, ELTlon, ELT_A_dist, APbrg)
        r = r & vbCrLf & "The ELT was " & Format(ELT_A_dist, "##0.#") & " nm from the airport."
        r = r & vbCrLf

        r = r & "You started hearing the ELT after " & Format(DFsig_start, "##0.0") & " nm of searching" & vbCrLf
        r = r & "when you were " & Format(DFsig_togo, "#0") & " miles from the ELT."
        ' A single loss is not reported; the line appears from two losses on.
        If Lcount > 1 Then
            r = r & vbCrLf & "You lost the signal " & Format(Lcount, "#0") & " times."
        End If
        r = r & vbCrLf
        ' Each band below is half-open and together they cover all values, so exactly one remark
        ' is added. Example: ACdist 100 and DFsig_togo 60 give 40, which picks the third remark.
        extra_dist = ACdist - DFsig_togo
        If extra_dist < 20 Then r = r & vbCrLf & "That was a quick one!"
        If extra_dist >= 20 And extra_dist < 40 Then r = r & vbCrLf & "You did'nt go very far that time!"
        If extra_dist >= 40 And extra_dist < 80 Then r = r & vbCrLf & "You're getting pretty good at this!"
        If extra_dist >= 80 And extra_dist < 120 Then r = r & vbCrLf & "You'll have to try a lot harder next time!"
        If extra_dist >= 120 And extra_dist < 150 Then r = r & vbCrLf & "You've been over almost every inch of that map!"
        If extra_dist >= 150 Then r = r & vbCrLf & "With all this searching are you sure you still have any gas?!"
        r = r & vbCrLf
        ' These miss-distance bands also cover every value, so exactly one remark is added.
        If DF_ELT_dist <= 0.8 Then r = r & vbCrLf & "You should be able to see this one out the window."
        If DF_ELT_dist > 0.8 And DF_ELT_dist <= 1.5 Then r = r & vbCrLf & "A little more work and you'll trip over it."
        If DF_ELT_dist > 1.5 And DF_ELT_dist <= 3 Then r = r & vbCrLf & "Getting closer, but you still need more practice."
        If DF_ELT_dist > 3 And DF_ELT_dist <= 5 Then r = r & vbCrLf & "Its more than a stone's throw away!"
        If DF_ELT_dist > 5 And DF_ELT_dist <= 8 Then r = r & vbCrLf & "At this range, you need to call in the ground team to find it."
        If DF_ELT_dist > 8 Then r = r & vbCrLf & "Maybe you should head back to base and let a real pilot find it."

        ' Distance flown, minus where the signal was first heard, minus 1.1 times the range then,
        ' plus twice the miss distance and 10 per hint. Example: ACdist 100, DFsig_start 30,
        ' DFsig_togo 60, a 1 nm miss and no hints give 100 - 30 - 66 + 2 = 6, which is Command
        ' Pilot.
        rating = ACdist - DFsig_start - DFsig_togo * 1.1 + 2 * DF_ELT_dist + Hint * 10
        ' A round with no moves scores 200, and a negative score becomes 1.
        If ACdist = 0 Then rating = 200
        If rating < 0 Then rating = 1
        r = r & vbCrLf
        ' Show Bearing changes only the wording; the same rating chooses the rank below.
        If Not ShowBearing Then
            r = r & vbCrLf & "Your score is: " & Format(rating, "###,###") & " giving you a rating of: "
        Else
            r = r & vbCrLf & "Your score would have been " & Format(rating, "###,###")
            r = r & vbCrLf & "if you hadn't needed to use Show Bearing" & vbCrLf
            r = r & vbCrLf & "With this help you would have a rating of:"
        End If
        r = r & vbCrLf
        ' The ranks are under 12, 12 to 25, 25 to 35, 35 to 55, and 55 up, so exactly one rank
        ' line is added.
        If rating < 12 Then
            r = r & vbCrLf & Space(10) & "*** Command Pilot ***"
        End If
        If rating >= 12 And rating < 25 Then r = r & vbCrLf & Space(10) & "** Mission Pilot **"
        If rating >= 25 And rating < 35 Then r = r & vbCrLf & Space(10) & "* Observer *"
        If rating >= 35 And rating < 55 Then r = r & vbCrLf & Space(10) & "!- Weekend Wonder -!"
        If rating >= 55 Then r = r & vbCrLf & Space(10) & "* * Are you ready for one yet? * *"
        MsgBox(r, , "ELT Search Results")
    End Sub
    ''' <summary>
    ''' Ends the round. fReveal makes DrawMap plot the ELT, and disabling the button stops it from
    ''' triggering Reveal again. The map is redrawn before Results opens its modal box, so the ELT
    ''' is visible while the report is read.
    ''' </summary>
    Public Sub Reveal()
        fReveal = True
        Form1.DefInstance.cmdReveal.Enabled = False
        DrawMap()
        Results()
    End Sub
    ''' <summary>
    ''' Draws the VOR symbol and a ring of 10 nm radius around it, with ticks every 30 degrees and
    ''' cardinal labels.
    ''' </summary>
    Public Sub PlotVOR(ByVal gpic1 As Drawing.Graphics, ByVal blkpen As Drawing.Pen, ByVal blupen As Drawing.Pen, ByVal drawBrush As Drawing.Brush, ByVal ft1 As Drawing.Font)
        If Not fVOR Then Exit Sub
        Dim vorPen As Drawing.Pen
        Dim dw As Integer
        Dim i As Double
        Dim x, y, x2, y2 As Single
        Dim xo, yo, xi, yi As Single
        Dim VORsize As SizeF
        Dim VORw, VORh As Integer
        vorPen = New Drawing.Pen(Drawing.Color.DarkBlue)
        dw = 4
        With gpic1
            .DrawRectangle(vorPen, VORx - dw, VORy - dw, dw * 2, dw * 2)
            .DrawLine(vorPen, VORx - dw, VORy, VORx - 2, VORy - dw)
            .DrawLine(vorPen, VORx - dw, VORy, VORx - 2, VORy - dw)
            .DrawLine(vorPen, VORx + dw, VORy, VORx + 2, VORy - dw)
            .DrawLine(vorPen, VORx + dw, VORy, VORx + 2, VORy + dw)
            .DrawLine(vorPen, VORx - dw, VORy, VORx - 2, VORy + dw)
            .DrawEllipse(vorPen, VORx - 1, VORy - 1, 2, 2)
        End With
        Dim PScaleOuter As Integer
        ' PScale*10 is 10 nm in pixels. Example: a Pic1 height of 480 and mHgt 4 give PScale 2, so
        ' the ring radius is 20 px; each zoom-out halves it.
        PScaleOuter = Int(PScale * 10)
        xo = VORx - PScaleOuter
        yo = VORy - PScaleOuter
        xi = 2 * PScaleOuter
        yi = 2 * PScaleOuter
        'draw outer circle
        gpic1.DrawEllipse(blupen, xo, yo, xi, yi)
        'draw deg markings between circles
        For i = 0 To 2 * Math.PI Step Math.PI / 6
            x = VORx + 0.95 * PScaleOuter * Math.Sin(i)
            y = VORy + 0.95 * PScaleOuter * Math.Cos(i)
            x2 = VORx + 1.05 * PScaleOuter * Math.Sin(i)
            y2 = VORy + 1.05 * PScaleOuter * Math.Cos(i)
            gpic1.DrawLine(blupen, x, y, x2, y2)
        Next
        'Show deg labels outside the inner circle
        If mHgt < 8 Then
            VORsize = gpic1.MeasureString("090", ft1)
            VORw = VORsize.Width
            VORh = VORsize.Height
            gpic1.DrawString("090", ft1, drawBrush, VORx + 1.05 * PScaleOuter, VORy - VORh / 2)
            VORsize = gpic1.MeasureString("270", ft1)
            VORw = VORsize.Width
            VORh = VORsize.Height
            gpic1.DrawString("270", ft1, drawBrush, VORx - 1.05 * PScaleOuter - VORw, VORy - VORh / 2)
            'zero and 180 are centered over line
            VORsize = gpic1.MeasureString("0", ft1)
            VORw = VORsize.Width
            VORh = VORsize.Height
            gpic1.DrawString("0", ft1, drawBrush, VORx - VORw / 2, VORy - (1.05 * PScaleOuter) - VORh)
            VORsize = gpic1.MeasureString("180", ft1)
            VORw = VORsize.Width
            VORh = VORsize.Height
            gpic1.DrawString("180", ft1, drawBrush, VORx - VORw / 2, VORy + 1.05 * PScaleOuter)
        End If
        vorPen.Dispose()
    End Sub
    ''' <summary>
    ''' Starts a new round. It resets the score and signal state, sets the default 4 by 4 degree
    ''' window with its top-left corner at 42 N 82 W, places the targets, and redraws.
    ''' </summary>
    Public Sub Initialize()
        Form1.DefInstance.cmdStart.Tag = "N"
        Form1.DefInstance.lPopup.Hide()
        Form1.DefInstance.chkBearing.CheckState = System.Windows.Forms.CheckState.Unchecked
        ShowBearing = False
        ACdist = 0
        Form1.DefInstance.lblACdist.Text = 0
        DFsig_start = 0
        DFsig_togo = 0
        ' The window must be set before Locations, which places targets inside it and converts
        ' them to pixels.
        mLat = 42
        mLon = 82
        mWid = 4
        mHgt = 4
        PScale = Form1.DefInstance.Pic1.Height / (mHgt * 60)
        Locations()
        Form1.DefInstance.RadioButton1.Checked = True
        ' The aircraft moves 4 nm per step and starts at heading 0, north.
        ACspd = 4
        Hint = 0
        Lcount = 0
        ' Signal state is cleared before DrawMap, so if the ELT is already within range, the first
        ' DF call plays the sound.
        LostSignal_flag = False
        Form1.DefInstance.Signal1.BackColor = Drawing.Color.Black
        fReveal = False
        Form1.DefInstance.cmdReveal.Enabled = True
        ACh = 0
        mMode = "G"
        fSARhits = True
        fDFvaries = True
        DrawMap()
    End Sub
    ''' <summary>
    ''' Centres the heading label over picCompass and draws white ticks at each eighth of its width,
    ''' taller at the quarter points. The ticks do not depend on ACh; only the label text, set by
    ''' PlotAC, changes.
    ''' </summary>
    Public Sub DrawCompass()
        Dim x, y As Single
        x = Form1.DefInstance.picCompass.ClientRectangle.Width
        y = Form1.DefInstance.picCompass.ClientRectangle.Height
        Form1.DefInstance.lblHeading.Left = (x / 2) - (Form1.DefInstance.lblHeading.Width / 2)
        Dim gPic As Drawing.Graphics
        gPic = Form1.DefInstance.picCompass.CreateGraphics()
        Dim wPen As Drawing.Pen
        wPen = New Drawing.Pen(Drawing.Color.White)
        gPic.DrawLine(wPen, (1 * x) / 8, y, (1 * x) / 8, 3 * y / 4)
        gPic.DrawLine(wPen, (3 * x) / 8, y, (3 * x) / 8, 3 * y / 4)
        gPic.DrawLine(wPen, (5 * x) / 8, y, (5 * x) / 8, 3 * y / 4)
        gPic.DrawLine(wPen, (7 * x) / 8, y, (7 * x) / 8, 3 * y / 4)
        gPic.DrawLine(wPen, (2 * x) / 8, y, (2 * x) / 8, y / 2)
        gPic.DrawLine(wPen, (2 * x) / 4, y, (2 * x) / 4, y / 2)
        gPic.DrawLine(wPen, (6 * x) / 8, y, (6 * x) / 8, y / 2)
        wPen.Dispose()
        gPic.Dispose()
    End Sub
    ''' <summary>
    ''' Starts a fresh round, flies it automatically, then reveals and scores it.
    ''' </summary>
    Public Sub Demo()
        Dim dist, brg As Single
        Initialize()
        DistBrg(AClat, AClon, ELTlat, ELTlon, dist, brg)
        ' Flies toward the ELT in the 45-degree steps of the arrow buttons, half a second a step,
        ' until it is less than one step away.
        Do While dist >= ACspd
            ' CInt rounds to the nearest 45-degree step, with exact halves going to even, and Mod
            ' 8 folds 360 back to 0. Example: a course of 350 gives 7.78, which rounds to 8 and
            ' becomes 0, so the heading is north; a course of 100 gives 2.22, so the heading is
            ' 90.
            ACh = (CInt(brg / 45) Mod 8) * 45
            MoveAC()
            ' Delay keeps the form responsive during the wait, so the map visibly updates at each
            ' step.
            Delay(500)
            DistBrg(AClat, AClon, ELTlat, ELTlon, dist, brg)
        Loop
        Reveal()
    End Sub
    ''' <summary>
    ''' Draws the airport as a maroon circle of 6 px radius with 3 px ticks on its four sides.
    ''' </summary>
    Public Sub PlotAirports(ByVal gpic As Drawing.Graphics)
        If Not fShowAirport Then Exit Sub
        Dim w As Drawing.Pen
        Dim dsize As Single
        w = New Drawing.Pen(Drawing.Color.Maroon)
        w.Width = 2
        dsize = 6
        gpic.DrawEllipse(w, APx - dsize, APy - dsize, dsize * 2, dsize * 2)
        gpic.DrawLine(w, APx + dsize, APy, APx + dsize + 3, APy)
        gpic.DrawLine(w, APx - dsize, APy, APx - dsize - 3, APy)
        gpic.DrawLine(w, APx, APy - dsize, APx, APy - dsize - 3)
        gpic.DrawLine(w, APx, APy + dsize, APx, APy + dsize + 3)
        w.Dispose()
    End Sub
    ''' <summary>
    ''' Formats degrees as the whole degrees, the Chr(186) mark, and truncated two-digit minutes
    ''' with a trailing quote. Example: 42.75 gives 42, then Int(0.75 * 60) = 45 minutes.
    ''' </summary>
    Public Function LL2String(ByVal dDeg As Single) As String
        Dim r As String
        r = Int(dDeg) & Chr(186) & " " & Format(Int(((dDeg) - Int(dDeg)) * 60), "00") & "'"
        Return r
    End Function
    ''' <summary>
    ''' Doubles the window about its centre by moving the top-left up and left by half the old size.
    ''' Example: 42, 82 at 4 by 4 becomes 44, 84 at 8 by 8, still centred on 40, 80. It refuses once
    ''' mHgt reaches 18, so from the default 4 the largest window is 32 degrees.
    ''' </summary>
    Public Sub ZoomOut()
        If mHgt >= 18 Then Exit Sub
        mLat = mLat + (mHgt / 2)
        mLon = mLon + (mWid / 2)
        mHgt = mHgt * 2
        mWid = mWid * 2
        ' Only PScale is updated here; pixel positions change at the next DrawMap.
        If mHgt Then PScale = Form1.DefInstance.Pic1.Height / (mHgt * 60)
    End Sub
    ''' <summary>
    ''' Halves the window and centres it on the aircraft rather than on the old centre. It refuses
    ''' at mHgt 0.5 or less, so from 4 the steps are 2, 1, then 0.5.
    ''' </summary>
    Public Sub ZoomIn()
        If mHgt <= 0.5 Then Exit Sub
        mHgt = mHgt / 2
        mWid = mWid / 2
        mLat = AClat + mHgt / 2
        mLon = AClon + mWid / 2
        If mHgt Then PScale = Form1.DefInstance.Pic1.Height / (mHgt * 60)
    End Sub

End Module
