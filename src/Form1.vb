' Main form of a map-based search game: it runs the window, sends button, menu and key input to
' shared routines such as Initialize, MoveAC, DF, Reveal, ZoomIn, ZoomOut and DrawMap, and shows
' guidance popups. Handlers reach controls through DefInstance, a shared default instance, which
' the constructor sets to the start-up form. Timer1_Tick reads shared game state (DFsig_togo,
' fSignal, Lcount) and the time since the search began, and shows each tip in lPopup; a Tag of "N"
' on cmdStart makes the next tick reset its counters. Resize keeps the map's width-to-height ratio
' at cos(mLat) and lays out the side panels before redrawing.
Option Strict Off
Option Explicit On

Friend Partial Class Form1

    ''' <summary>
    ''' Width and height of the Pic1 client area, recorded when a tick sees the "N" reset tag.
    ''' </summary>
    Private l_PicWidth As Short
    Private l_PicHeight As Short
    ''' <summary>
    ''' Seconds since midnight from Timer() at the first tick of a search; zero means the clock has
    ''' not started yet.
    ''' </summary>
    Private l_Start As Integer
    ''' <summary>
    ''' Timer-interval units since l_Start, computed each tick; the tip thresholds compare against
    ''' it.
    ''' </summary>
    Private l_Elapsed As Short
    ''' <summary>
    ''' Set once the "move to where you last heard the signal" tip has been shown, so it does not
    ''' appear again until the next reset.
    ''' </summary>
    Private firstsignal As Boolean
    ''' <summary>
    ''' Counts ticks that had a DF signal count but no current signal; once it passes 10 the tip
    ''' above is shown.
    ''' </summary>
    Private NoSignalTicks As Short
    ''' <summary>
    ''' Guards Form1_Resize against itself, because setting frm.Size inside it raises Resize again.
    ''' </summary>
    Private fResizing As Boolean
    ''' <summary>
    ''' One-shot flags for the arrow tip and the DF tip; both are cleared on reset.
    ''' </summary>
    Private firstTimeAC As Boolean
    Private firstTimeDF As Boolean
    Private m_Didhint As Boolean

    ''' <summary>
    ''' Default instance returned by DefInstance; it is shared, so every handler that goes through
    ''' DefInstance reads this one form.
    ''' </summary>
    Shared m_vb6FormDefInstance As Form1
    Shared m_InitializingDefInstance As Boolean

    <System.STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    ''' <summary>
    ''' If there is no default instance yet, this object becomes the default in two cases:
    ''' DefInstance is creating it (m_InitializingDefInstance is True), or it is the start-up form.
    ''' Main declares the entry point in Form1, so the form that Main creates becomes the default.
    ''' Any failure in the reflection check is ignored, and the form is then simply not made the
    ''' default.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance = True Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If

                Catch

                End Try
            End If
        End If

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Double buffering is turned on after InitializeComponent, so the styles apply to the
        ' finished form before its first paint.
        EnableDoubleBuffering()

    End Sub

    ''' <summary>
    ''' Paints off screen and skips the separate background erase, so frequent DrawMap calls do not
    ''' flicker.
    ''' </summary>
    Public Sub EnableDoubleBuffering()
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
    End Sub

    ''' <summary>
    ''' Get makes a new Form1 when the stored instance is missing or disposed. The flag is raised
    ''' around New so that the constructor stores itself as the default. Set replaces the stored
    ''' instance without checks.
    ''' </summary>
    Public Shared Property DefInstance() As Form1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Form1
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Form1)
            m_vb6FormDefInstance = Value
        End Set
    End Property


    Private Sub chkBearing_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBearing.CheckStateChanged

        ' ************************************************
        Form1.DefInstance.lPopup.Hide()

        ' Unchecking hides and clears the bearing label. Checking shows it, sets ShowBearing and
        ' calls DF at once, so the label gets text right away.
        If Not chkBearing.Checked Then
            lblBearing.Visible = False
            lblBearing.Text = ""

        Else

            lblBearing.Visible = True
            ShowBearing = True

            DF()

        End If


    End Sub


    ''' <summary>
    ''' End stops the whole application at once, instead of only closing this form.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        ' ************************************************
        End


    End Sub


    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click

        ' ************************************************
        DefInstance.lPopup.Hide()


        ' The help file is looked up next to the executable, in the application's base directory,
        ' not in the current working directory.
        Help.ShowHelp(Me, AppDomain.CurrentDomain.BaseDirectory & "ELT Search.chm")

    End Sub


    ''' <summary>
    ''' Each click raises Hint by one, and Hint is not reset here, so repeated clicks give more
    ''' detail: 1 gives the two distances, 2 gives the radial and bearing, 3 gives both, and 4 or
    ''' more gives the coordinates. The first DistBrg call is for VOR to ELT and fills dist2vor and
    ''' radialIt. The second is for aircraft to ELT and fills dist2aircraft and bearingToElt.
    ''' </summary>
    Private Sub cmdHint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHint.Click

        ' ************************************************
        DefInstance.lPopup.Hide()


        Hint = Hint + 1

        Dim dist2aircraft As Single
        Dim dist2vor As Single
        Dim bearingToElt As Single

        Dim radialIt As Single

        Dim s As String
        Call DistBrg(VORlat, VORlon, ELTlat, ELTlon, dist2vor, radialIt)

        Call DistBrg(AClat, AClon, ELTlat, ELTlon, dist2aircraft, bearingToElt)

        If Hint = 1 Then
            ' "##0.0" keeps one decimal, so 12.345 shows as "12.3" and 0.42 as "0.4".
            s = "The ELT is " & Format(dist2vor, "##0.0") & " nm from the VOR" & vbCrLf & vbCrLf & _
                "It is also " & Format(dist2aircraft, "##0.0") & " nm from your current position"
            Help.ShowPopup(Me, s, New Point(DefInstance.Left + 100, DefInstance.Top + 20))

        End If

        If Hint = 2 Then
            ' "000" pads the radial to three digits (7 shows as "007"). The bearing goes through
            ' Math.Abs first, so -45 shows as "45".
            s = "The ELT is on the " & Format(radialIt, "000") & " degree radial of the VOR" & vbCrLf & _
                vbCrLf & "It is also on a " & Format(Math.Abs(bearingToElt), "###") & _
                " degree bearing from your current position"

            Help.ShowPopup(Me, s, New Point(DefInstance.Left + 100, DefInstance.Top + 20))

        End If

        If Hint = 3 Then
            s = "The ELT is " & Format(dist2vor, "##0.0") & " nm on the " & Format(radialIt, "000") & _
                " degree radial of the VOR" & vbCrLf & vbCrLf & _
                "It is also " & Format(dist2aircraft, "##0.0") & _
                " nm on a " & Format(Math.Abs(bearingToElt), "###") & _
                " degree bearing from your current position"

            Help.ShowPopup(Me, s, New Point(DefInstance.Left + 100, DefInstance.Top + 20))
        End If

        If Hint > 3 Then

            ' The hemisphere letters are fixed, so N and W are added after LL2String whatever the
            ' sign of the value.
            s = "The ELT is at " & vbCrLf & LL2String(ELTlat) & " N" & vbCrLf & LL2String(ELTlon) & " W"

            Help.ShowPopup(Me, s, New Point(DefInstance.Left + 100, DefInstance.Top + 20))

        End If


    End Sub


    ''' <summary>
    ''' ACh goes down by 45 and is wrapped back into 0 to 359: 30 - 45 = -15, which becomes 345.
    ''' MoveAC then runs with the new value.
    ''' </summary>
    Private Sub cmdLeft_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLeft.Click

        ' ************************************************
        ACh = ACh - 45
        If ACh < 0 Then ACh = ACh + 360

        MoveAC()

    End Sub


    Private Sub cmdReveal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReveal.Click

        ' ************************************************
        Form1.DefInstance.lPopup.Hide()

        Reveal()


    End Sub


    Private Sub cmdRight_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRight.Click

        ' ************************************************
        ACh = ACh + 45
        ' Wraps the other way: 330 + 45 = 375, which becomes 15.
        If ACh >= 360 Then ACh = ACh - 360

        MoveAC()


    End Sub


    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click

        ' ************************************************
        Initialize()


    End Sub


    ''' <summary>
    ''' Calls MoveAC without changing ACh.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click

        ' ************************************************
        MoveAC()


    End Sub

    ''' <summary>
    ''' Quadrant is filled at indexes 1 to 4 before Initialize, so anything that reads it during
    ''' setup finds the names already there.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' ************************************************

        Quadrant(1) = "northeast"
        Quadrant(2) = "southeast"
        Quadrant(3) = "southwest"
        Quadrant(4) = "northwest"

        Initialize()


    End Sub


    ''' <summary>
    ''' Each menu item's Popup event goes to its Click handler, so the same action runs either way.
    ''' </summary>
    Public Sub mnuAbout_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Popup
        mnuAbout_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' The version string comes from the running assembly's metadata, so it follows the build.
    ''' </summary>
    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click

        ' ************************************************

        Dim strVersion As String
        strVersion = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()


        MsgBox("ELT Search" & vbCrLf & "Version:" & strVersion & vbCrLf & vbCrLf & _
            "Created by: Sam Sample" & vbCrLf & "{sam.sample@mail.example}" & vbCrLf & vbCrLf & _
        "http://www.software.example/df88.htm", MsgBoxStyle.Information, "About")


    End Sub


    ''' <summary>
    ''' The menu handlers pass the matching button as sender and call the button handlers, so the
    ''' menus and buttons share one code path.
    ''' </summary>
    Public Sub mnuContents_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContents.Popup
        mnuContents_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContents.Click

        ' ************************************************
        Call cmdHelp_Click(cmdHelp, New System.EventArgs())


    End Sub


    Public Sub mnuExit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Popup
        mnuExit_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click

        ' ************************************************
        Call cmdExit_Click(cmdExit, New System.EventArgs())


    End Sub


    Public Sub mnuHint_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHint.Popup
        mnuHint_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuHint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHint.Click

        ' ************************************************
        Call cmdHint_Click(cmdHint, New System.EventArgs())


    End Sub


    Public Sub mnuNewGame_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewGame.Popup
        mnuNewGame_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuNewGame_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewGame.Click

        ' ************************************************
        Call cmdStart_Click(cmdStart, New System.EventArgs())


    End Sub


    Public Sub mnuReveal_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReveal.Popup
        mnuReveal_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuReveal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReveal.Click

        ' ************************************************
        Call cmdReveal_Click(cmdReveal, New System.EventArgs())


    End Sub


    ''' <summary>
    ''' Closing the form also ends the process with End.
    ''' </summary>
    Private Sub Form1_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        End

    End Sub


    ''' <summary>
    ''' A click on the map dismisses any guidance popup.
    ''' </summary>
    Private Sub Pic1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pic1.Click

        ' ************************************************
        Form1.DefInstance.lPopup.Hide()


    End Sub


    ''' <summary>
    ''' Each tick makes a Graphics object on lPopup and an Arial 8 font to measure tip text. Every
    ''' tip is sized the same way: width is the measured text width plus 5, and height is one "A"
    ''' line height times the number of lines plus 5. For example, if the line height is 13, a
    ''' two-line tip is 31 pixels high.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        ' ************************************************
        Dim MeasuringGraphic As System.Drawing.Graphics = _
                Form1.DefInstance.lPopup.CreateGraphics
        Dim stBoxText As String
        Dim tSize As New System.Drawing.SizeF
        Dim tFont As Font
        tFont = New Font("Arial", 8)

        ' When cmdStart's Tag reads "N", the tag is cleared and the clock, counters and one-shot
        ' flags are reset, so the next search starts its tips over.
        If DefInstance.cmdStart.Tag = "N" Then
            DefInstance.cmdStart.Tag = ""
            l_Start = 0

            NoSignalTicks = 0
            firstsignal = False
            firstTimeAC = False
            firstTimeDF = False
            m_Didhint = False

            l_PicWidth = DefInstance.Pic1.ClientRectangle.Width
            l_PicHeight = DefInstance.Pic1.ClientRectangle.Height

        End If


        ' Timer() gives seconds since midnight. The difference is divided by the interval and
        ' multiplied by 1000, so with a 1000 ms interval, 12 seconds gives 12, and with 500 ms it
        ' gives 24.
        If (l_Start = 0) Then l_Start = Timer()
        l_Elapsed = (Timer() - l_Start) / Timer1.Interval * 1000

        ' lblACdist.Text is compared with 0 numerically, which works because Option Strict is Off.
        ' The arrow tip appears once, when the label reads 0 and more than 10 units have passed.
        If lblACdist.Text = 0 And l_Elapsed > 10 AndAlso Not firstTimeAC Then
            stBoxText = " Click the three arrows at the right " & vbCrLf & _
            " to move the aircraft on the map "

            Form1.DefInstance.lPopup.Text = stBoxText
            ' The tip goes just below cmdUp, with its right edge 20 pixels left of frmControls.
            Form1.DefInstance.lPopup.Top = Form1.DefInstance.cmdUp.Top + 30

            tSize = MeasuringGraphic.MeasureString(stBoxText, tFont)
            Dim stBoxWidth As Integer = CInt(tSize.Width)
            tSize = MeasuringGraphic.MeasureString("A", tFont)
            Dim stBoxHeight As Integer = CInt(tSize.Height)

            Form1.DefInstance.lPopup.Height = stBoxHeight * 2 + 5
            Form1.DefInstance.lPopup.Width = stBoxWidth + 5
            Form1.DefInstance.lPopup.Left = Form1.DefInstance.frmControls.Left _
                - Form1.DefInstance.lPopup.Width - 20
            Form1.DefInstance.lPopup.Show()
            firstTimeAC = True

        End If

        ' Shown once, if the ELT is still not heard (DFsig_togo 0) after 25 seconds.
        If DFsig_togo = 0 And Not firstTimeDF AndAlso l_Elapsed > 25 Then
            stBoxText = " Move the aircraft around the map " & vbCrLf & _
            " until you get a signal on the DF Unit " & vbCrLf & _
            " Look for the black square to turn red "
            Form1.DefInstance.lPopup.Text = stBoxText
            Form1.DefInstance.lPopup.Top = Form1.DefInstance.frmDF.Top + 30

            tSize = MeasuringGraphic.MeasureString(stBoxText, tFont)
            Dim stBoxWidth As Integer = CInt(tSize.Width)
            tSize = MeasuringGraphic.MeasureString("A", tFont)
            Dim stBoxHeight As Integer = CInt(tSize.Height)

            Form1.DefInstance.lPopup.Height = stBoxHeight * 3 + 5
            Form1.DefInstance.lPopup.Width = stBoxWidth + 5
            Form1.DefInstance.lPopup.Left = Form1.DefInstance.frmDF.Left - stBoxWidth - 20
            Form1.DefInstance.lPopup.Show()
            firstTimeDF = True
        End If

        ' Counting only starts once DFsig_togo is positive and only while fSignal is False; when
        ' NoSignalTicks passes 10, the tip is shown and firstsignal stops any further counting.
        If DFsig_togo > 0 Then
            If Not fSignal Then
                If firstsignal = False Then
                    ' NoSignalTicks counts ticks without a signal. With a 1000 ms interval, the tip
                    ' appears after about 11 seconds and then never again this search.
                    If NoSignalTicks > 10 Then
                        stBoxText = " Try moving the aircraft to where you last heard the signal " & _
                        vbCrLf & " Look for the signal indcator square to turn red in the DF Unit"
                        Form1.DefInstance.lPopup.Text = stBoxText
                        Form1.DefInstance.lPopup.Top = Form1.DefInstance.Pic1.Height / 4

                        tSize = MeasuringGraphic.MeasureString(stBoxText, tFont)
                        Dim stBoxWidth As Integer = CInt(tSize.Width)
                        tSize = MeasuringGraphic.MeasureString("A", tFont)
                        Dim stBoxHeight As Integer = CInt(tSize.Height)

                        Form1.DefInstance.lPopup.Height = stBoxHeight * 2 + 5
                        Form1.DefInstance.lPopup.Width = stBoxWidth + 5
                        Form1.DefInstance.lPopup.Left = Form1.DefInstance.Pic1.Width / 4
                        Form1.DefInstance.lPopup.Show()
                        firstsignal = True
                    Else
                        NoSignalTicks = NoSignalTicks + 1

                    End If

                End If

            End If
        End If


        ' No one-shot flag guards this tip, so it is rebuilt and shown again on every tick while
        ' Lcount stays above 4.
        If Lcount > 4 Then

            stBoxText = "Try turning the aircraft" & vbCrLf & _
            " in the direction of " & vbCrLf & _
            " the red needle on the DF Unit"
            Form1.DefInstance.lPopup.Text = stBoxText
            Form1.DefInstance.lPopup.Top = Form1.DefInstance.frmDF.Top

            tSize = MeasuringGraphic.MeasureString(stBoxText, tFont)
            Dim stBoxWidth As Integer = CInt(tSize.Width)
            tSize = MeasuringGraphic.MeasureString("A", tFont)
            Dim stBoxHeight As Integer = CInt(tSize.Height)

            Form1.DefInstance.lPopup.Height = stBoxHeight * 3 + 5
            Form1.DefInstance.lPopup.Width = stBoxWidth + 5
            Form1.DefInstance.lPopup.Left = Form1.DefInstance.frmDF.Left - stBoxWidth - 20
            Form1.DefInstance.lPopup.Show()
        End If

        ' The measuring surface and font are made anew each tick, so they are released here.
        MeasuringGraphic.Dispose()
        tFont.Dispose()

    End Sub


    ''' <summary>
    ''' The map area should keep a width-to-height ratio of cos(mLat). At mLat 45 the ratio is about
    ''' 0.707, so a 400-pixel-high Pic1 wants about 283 pixels of width. The side with less room
    ''' sets the size, and the other form dimension is recomputed from Pic1's current size plus the
    ''' panel or button row and a 10-pixel margin. Neither side may go below MinimumSize.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize


        If fResizing Then Exit Sub

        fResizing = True
        Dim frm As Control

        frm = CType(sender, Control)


        Dim w, h As Integer

        w = frm.Size.Width
        h = frm.Size.Height


        ' resize the Pic1 to be SQUARE,  while trying to maximize it's size.

        If w - DefInstance.frmControls.Width < (h - DefInstance.cmdStart.Height) * Math.Cos(mLat * Math.PI / 180) Then
            ' width are more restrictive, make height = width
            h = DefInstance.Pic1.Width / Math.Cos(mLat * Math.PI / 180) + DefInstance.cmdStart.Height + 10
        Else
            'height more restrictive
            w = DefInstance.Pic1.Height * Math.Cos(mLat * Math.PI / 180) + DefInstance.frmControls.Width + 10
        End If
        ' Setting Size raises Resize again; fResizing makes that inner call return at once.
        frm.Size = New Size(Math.Max(w, frm.MinimumSize.Width), Math.Max(h, frm.MinimumSize.Height))


        ' frmControls is placed in the top-right corner, and frmDF, frmVOR and grpGPS are stacked
        ' under it in that order, so each Top depends on the one set before it.
        frmControls.Top = 0
        frmControls.Left = DefInstance.ClientSize.Width - frmControls.Width


        frmDF.Left = frmControls.Left
        frmDF.Top = frmControls.Height

        frmVOR.Left = frmControls.Left
        frmVOR.Top = frmDF.Top + frmDF.Height

        ' Pic1 fills the space left of the panels and above the button row, with a 4-pixel gap.
        Pic1.Width = frmControls.Left - 4
        Pic1.Height = DefInstance.ClientSize.Height - cmdStart.Height - 4

        cmdStart.Top = DefInstance.ClientSize.Height - cmdStart.Height
        cmdHint.Top = cmdStart.Top
        cmdReveal.Top = cmdStart.Top
        cmdHelp.Top = cmdStart.Top
        cmdExit.Top = cmdStart.Top

        grpGPS.Top = frmVOR.Top + frmVOR.Height
        grpGPS.Left = frmControls.Left

        ' The bearing label is centred along the bottom edge of Pic1, 2 pixels above it, using the
        ' Pic1 size just set.
        lblBearing.Left = (Pic1.Width / 2) - (lblBearing.Width / 2)
        lblBearing.Top = Pic1.Height - lblBearing.Height - 2
        DrawMap()


        fResizing = False

    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        ' ************************************************
        Form1.DefInstance.lPopup.Hide()
        ' RadioButton1 sets ACspd to 4 and RadioButton2 sets it to 1. Each handler runs on any
        ' change of its button's checked state.
        ACspd = 4


    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        ' ************************************************
        Form1.DefInstance.lPopup.Hide()
        ACspd = 1


    End Sub

    Private Sub mnuDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDemo.Click

        Demo()

    End Sub

    ''' <summary>
    ''' The form's Paint and Pic1's Paint both redraw the whole map.
    ''' </summary>
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint, Pic1.Paint

        DrawMap()

    End Sub

    ''' <summary>
    ''' "-" and "+" zoom. G, S and V toggle mMode, fSARhits and fVOR. The number-pad digits pan by
    ''' half the view: 4 and 6 move mLon by mWid/2, and 8 and 2 move mLat by mHgt/2. R, H and N run
    ''' Reveal, Help and Start.
    ''' </summary>
    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = "-" Then ZoomOut()
        If e.KeyChar = "+" Then ZoomIn()

        If UCase(e.KeyChar) = "G" Then
            If mMode = "" Then mMode = "G" Else mMode = ""
        End If

        If UCase(e.KeyChar) = "S" Then
            If fSARhits Then fSARhits = False Else fSARhits = True
        End If

        If UCase(e.KeyChar) = "V" Then
            If fVOR Then fVOR = False Else fVOR = True
        End If

        If e.KeyChar = "4" Then mLon = mLon + mWid / 2
        If e.KeyChar = "8" Then mLat = mLat + mHgt / 2
        If e.KeyChar = "6" Then mLon = mLon - mWid / 2
        If e.KeyChar = "2" Then mLat = mLat - mHgt / 2

        If UCase(e.KeyChar) = "R" Then Call DefInstance.cmdReveal_Click(sender, e)

        If UCase(e.KeyChar) = "H" Then Call DefInstance.cmdHelp_Click(sender, e)

        If UCase(e.KeyChar) = "N" Then Call DefInstance.cmdStart_Click(sender, e)

        ' PScale is recomputed only when mHgt is non-zero, which avoids dividing by zero. With
        ' Pic1 600 pixels high and mHgt 0.5, PScale = 600 / 30 = 20.
        If mHgt Then PScale = DefInstance.Pic1.Height / (mHgt * 60)

        DrawMap()

    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    Private Sub mnuZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOut.Click

        ZoomOut()
        DrawMap()

    End Sub

    ''' <summary>
    ''' The check mark is the toggle state: checked sets mMode to "", unchecked sets it to "G". The
    ''' G key changes mMode without touching this check mark.
    ''' </summary>
    Private Sub mnuShowGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowGrid.Click

        If mnuShowGrid.Checked Then
            mMode = ""
            mnuShowGrid.Checked = False
        Else
            mMode = "G"
            mnuShowGrid.Checked = True
        End If
        DrawMap()
    End Sub

    ''' <summary>
    ''' The SARSAT, ELT icon and airport items keep their flag and check mark together, then redraw
    ''' so the change shows at once.
    ''' </summary>
    Private Sub mnuShowSarsat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowSarsat.Click
        If Not mnuShowSarsat.Checked Then
            fSARhits = True
            mnuShowSarsat.Checked = True
        Else
            fSARhits = False
            mnuShowSarsat.Checked = False
        End If
        DrawMap()
    End Sub

    Private Sub mnuZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomIn.Click
        ZoomIn()
        DrawMap()
    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        ZoomOut()
        DrawMap()
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        ZoomIn()
        DrawMap()
    End Sub

    ''' <summary>
    ''' Both DF radio buttons hide the popup and rerun DF, so the display follows the selected mode.
    ''' </summary>
    Private Sub rbDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDF.CheckedChanged
        Form1.DefInstance.lPopup.Hide()
        DF()
    End Sub

    Private Sub rbSignal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSignal.CheckedChanged
        Form1.DefInstance.lPopup.Hide()
        DF()

    End Sub

    Private Sub mnuELTicon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuELTicon.Click
        If Not mnuELTicon.Checked Then
            fELTicon = True
            mnuELTicon.Checked = True
        Else
            fELTicon = False
            mnuELTicon.Checked = False
        End If
        DrawMap()
    End Sub

    Private Sub mnuShowAirport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowAirport.Click
        If Not mnuShowAirport.Checked Then
            fShowAirport = True
            mnuShowAirport.Checked = True
        Else
            fShowAirport = False
            mnuShowAirport.Checked = False
        End If
        DrawMap()

    End Sub

End Class
