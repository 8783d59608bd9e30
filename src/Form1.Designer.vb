Partial Class Form1
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkBearing = New System.Windows.Forms.CheckBox
        Me.Signal1 = New System.Windows.Forms.Label
        Me.frmVOR = New System.Windows.Forms.GroupBox
        Me.lblDME = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblVOR = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.picCompass = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.cmdLeft = New System.Windows.Forms.PictureBox
        Me.cmdRight = New System.Windows.Forms.PictureBox
        Me.cmdUp = New System.Windows.Forms.PictureBox
        Me.grpGPS = New System.Windows.Forms.GroupBox
        Me.lblLon = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblLat = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.rbDF = New System.Windows.Forms.RadioButton
        Me.rbSignal = New System.Windows.Forms.RadioButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdHint = New System.Windows.Forms.Button
        Me.frmDF = New System.Windows.Forms.GroupBox
        Me.PicDf = New System.Windows.Forms.Panel
        Me.frmControls = New System.Windows.Forms.GroupBox
        Me.btnZoomOut = New System.Windows.Forms.Button
        Me.btnZoomIn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblACdist = New System.Windows.Forms.Label
        Me.cmdReveal = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdStart = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Pic1 = New System.Windows.Forms.Panel
        Me.lblBearing = New System.Windows.Forms.Label
        Me.lPopup = New System.Windows.Forms.Label
        Me.imgELT = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuGame = New System.Windows.Forms.MenuItem
        Me.mnuNewGame = New System.Windows.Forms.MenuItem
        Me.mnuHint = New System.Windows.Forms.MenuItem
        Me.mnuReveal = New System.Windows.Forms.MenuItem
        Me.mnuSeparator = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuZoomIn = New System.Windows.Forms.MenuItem
        Me.mnuZoomOut = New System.Windows.Forms.MenuItem
        Me.mnuShowGrid = New System.Windows.Forms.MenuItem
        Me.mnuShowSarsat = New System.Windows.Forms.MenuItem
        Me.mnuELTicon = New System.Windows.Forms.MenuItem
        Me.mnuShowAirport = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuContents = New System.Windows.Forms.MenuItem
        Me.mnuDemo = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.frmVOR.SuspendLayout()
        Me.picCompass.SuspendLayout()
        Me.grpGPS.SuspendLayout()
        Me.frmDF.SuspendLayout()
        Me.frmControls.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Pic1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkBearing
        '
        Me.chkBearing.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.chkBearing.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBearing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBearing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBearing.Location = New System.Drawing.Point(7, 75)
        Me.chkBearing.Name = "chkBearing"
        Me.chkBearing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBearing.Size = New System.Drawing.Size(96, 17)
        Me.chkBearing.TabIndex = 15
        Me.chkBearing.TabStop = False
        Me.chkBearing.Tag = "ShowBearing"
        Me.chkBearing.Text = "Show Bearing"
        Me.ToolTip1.SetToolTip(Me.chkBearing, "Click to show bearing and distance to ELT")
        '
        'Signal1
        '
        Me.Signal1.BackColor = System.Drawing.Color.Black
        Me.Signal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Signal1.Location = New System.Drawing.Point(93, 7)
        Me.Signal1.Name = "Signal1"
        Me.Signal1.Size = New System.Drawing.Size(14, 13)
        Me.Signal1.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Signal1, "ELT signal heard when red")
        '
        'frmVOR
        '
        Me.frmVOR.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.frmVOR.Controls.Add(Me.lblDME)
        Me.frmVOR.Controls.Add(Me.Label1)
        Me.frmVOR.Controls.Add(Me.lblVOR)
        Me.frmVOR.Controls.Add(Me.Label3)
        Me.frmVOR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmVOR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.frmVOR, "VOR")
        Me.frmVOR.Location = New System.Drawing.Point(398, 316)
        Me.frmVOR.Name = "frmVOR"
        Me.frmVOR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.frmVOR, True)
        Me.frmVOR.Size = New System.Drawing.Size(109, 59)
        Me.frmVOR.TabIndex = 8
        Me.frmVOR.TabStop = False
        Me.frmVOR.Text = "VOR/DME"
        Me.ToolTip1.SetToolTip(Me.frmVOR, "Bearing and distance from VOR")
        '
        'lblDME
        '
        Me.lblDME.BackColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.lblDME.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDME.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDME.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDME.ForeColor = System.Drawing.Color.White
        Me.lblDME.Location = New System.Drawing.Point(51, 36)
        Me.lblDME.Name = "lblDME"
        Me.lblDME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDME.Size = New System.Drawing.Size(43, 19)
        Me.lblDME.TabIndex = 12
        Me.lblDME.Text = "0"
        Me.lblDME.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(10, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(32, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "DME"
        '
        'lblVOR
        '
        Me.lblVOR.BackColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.lblVOR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVOR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVOR.ForeColor = System.Drawing.Color.White
        Me.lblVOR.Location = New System.Drawing.Point(51, 16)
        Me.lblVOR.Name = "lblVOR"
        Me.lblVOR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVOR.Size = New System.Drawing.Size(43, 19)
        Me.lblVOR.TabIndex = 10
        Me.lblVOR.Text = "0"
        Me.lblVOR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Radial"
        '
        'RadioButton2
        '
        Me.RadioButton2.CausesValidation = False
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton2, "Speed")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton2, System.Windows.Forms.HelpNavigator.Index)
        Me.RadioButton2.Location = New System.Drawing.Point(12, 28)
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton2, True)
        Me.RadioButton2.Size = New System.Drawing.Size(58, 12)
        Me.RadioButton2.TabIndex = 0
        Me.RadioButton2.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "Slower Search speed")
        '
        'RadioButton1
        '
        Me.RadioButton1.CausesValidation = False
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton1, "Speed")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton1, System.Windows.Forms.HelpNavigator.Index)
        Me.RadioButton1.Location = New System.Drawing.Point(12, 14)
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1, True)
        Me.RadioButton1.Size = New System.Drawing.Size(59, 12)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Cruise"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Cruise speed")
        '
        'picCompass
        '
        Me.picCompass.BackColor = System.Drawing.Color.Black
        Me.picCompass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCompass.Controls.Add(Me.lblHeading)
        Me.picCompass.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCompass.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picCompass.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.picCompass, "Compass")
        Me.picCompass.Location = New System.Drawing.Point(12, 76)
        Me.picCompass.Name = "picCompass"
        Me.picCompass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.picCompass, True)
        Me.picCompass.Size = New System.Drawing.Size(85, 37)
        Me.picCompass.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.picCompass, "Aircraft heading")
        '
        'lblHeading
        '
        Me.lblHeading.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeading.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.White
        Me.HelpProvider1.SetHelpKeyword(Me.lblHeading, "Compass")
        Me.lblHeading.Location = New System.Drawing.Point(19, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.lblHeading, True)
        Me.lblHeading.Size = New System.Drawing.Size(39, 23)
        Me.lblHeading.TabIndex = 28
        Me.lblHeading.Text = "0"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdLeft
        '
        Me.cmdLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLeft.Image = CType(resources.GetObject("cmdLeft.Image"), System.Drawing.Image)
        Me.cmdLeft.Location = New System.Drawing.Point(10, 42)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Size = New System.Drawing.Size(23, 25)
        Me.cmdLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdLeft.TabIndex = 28
        Me.cmdLeft.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdLeft, "Turn left")
        '
        'cmdRight
        '
        Me.cmdRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRight.Image = CType(resources.GetObject("cmdRight.Image"), System.Drawing.Image)
        Me.cmdRight.Location = New System.Drawing.Point(74, 42)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Size = New System.Drawing.Size(23, 25)
        Me.cmdRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdRight.TabIndex = 29
        Me.cmdRight.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdRight, "Turn right")
        '
        'cmdUp
        '
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(40, 14)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(23, 25)
        Me.cmdUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmdUp.TabIndex = 30
        Me.cmdUp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdUp, "Move the Aircraft Forward")
        '
        'grpGPS
        '
        Me.grpGPS.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.grpGPS.Controls.Add(Me.lblLon)
        Me.grpGPS.Controls.Add(Me.Label6)
        Me.grpGPS.Controls.Add(Me.lblLat)
        Me.grpGPS.Controls.Add(Me.Label8)
        Me.grpGPS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.grpGPS, "VOR")
        Me.grpGPS.Location = New System.Drawing.Point(399, 384)
        Me.grpGPS.Name = "grpGPS"
        Me.grpGPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.grpGPS, True)
        Me.grpGPS.Size = New System.Drawing.Size(109, 59)
        Me.grpGPS.TabIndex = 25
        Me.grpGPS.TabStop = False
        Me.grpGPS.Text = "GPS"
        Me.ToolTip1.SetToolTip(Me.grpGPS, "Bearing and distance from VOR")
        '
        'lblLon
        '
        Me.lblLon.BackColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.lblLon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLon.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLon.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLon.ForeColor = System.Drawing.Color.White
        Me.lblLon.Location = New System.Drawing.Point(27, 36)
        Me.lblLon.Name = "lblLon"
        Me.lblLon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLon.Size = New System.Drawing.Size(78, 19)
        Me.lblLon.TabIndex = 12
        Me.lblLon.Text = "0"
        Me.lblLon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(2, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(25, 17)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Lon"
        '
        'lblLat
        '
        Me.lblLat.BackColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.lblLat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLat.ForeColor = System.Drawing.Color.White
        Me.lblLat.Location = New System.Drawing.Point(27, 16)
        Me.lblLat.Name = "lblLat"
        Me.lblLat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLat.Size = New System.Drawing.Size(78, 19)
        Me.lblLat.TabIndex = 10
        Me.lblLat.Text = "0"
        Me.lblLat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(2, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(22, 17)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Lat"
        '
        'rbDF
        '
        Me.rbDF.CausesValidation = False
        Me.rbDF.Location = New System.Drawing.Point(4, 54)
        Me.rbDF.Name = "rbDF"
        Me.rbDF.Size = New System.Drawing.Size(41, 17)
        Me.rbDF.TabIndex = 29
        Me.rbDF.Text = "DF"
        Me.ToolTip1.SetToolTip(Me.rbDF, "Left/Right direction finding mode")
        '
        'rbSignal
        '
        Me.rbSignal.CausesValidation = False
        Me.rbSignal.Checked = True
        Me.rbSignal.Location = New System.Drawing.Point(47, 54)
        Me.rbSignal.Name = "rbSignal"
        Me.rbSignal.Size = New System.Drawing.Size(60, 17)
        Me.rbSignal.TabIndex = 30
        Me.rbSignal.TabStop = True
        Me.rbSignal.Text = "Signal"
        Me.ToolTip1.SetToolTip(Me.rbSignal, "Signal strength mode")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'cmdHint
        '
        Me.cmdHint.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdHint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHint.CausesValidation = False
        Me.cmdHint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.cmdHint, "Hint")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdHint, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpString(Me.cmdHint, "")
        Me.cmdHint.Location = New System.Drawing.Point(77, 418)
        Me.cmdHint.Name = "cmdHint"
        Me.cmdHint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.cmdHint, True)
        Me.cmdHint.Size = New System.Drawing.Size(75, 36)
        Me.cmdHint.TabIndex = 24
        Me.cmdHint.TabStop = False
        Me.cmdHint.Tag = "Hint"
        Me.cmdHint.Text = "Hint"
        '
        'frmDF
        '
        Me.frmDF.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.frmDF.Controls.Add(Me.rbSignal)
        Me.frmDF.Controls.Add(Me.rbDF)
        Me.frmDF.Controls.Add(Me.PicDf)
        Me.frmDF.Controls.Add(Me.chkBearing)
        Me.frmDF.Controls.Add(Me.Signal1)
        Me.frmDF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.frmDF, "DF")
        Me.frmDF.Location = New System.Drawing.Point(398, 207)
        Me.frmDF.Name = "frmDF"
        Me.frmDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.frmDF, True)
        Me.frmDF.Size = New System.Drawing.Size(109, 100)
        Me.frmDF.TabIndex = 13
        Me.frmDF.TabStop = False
        Me.frmDF.Text = "DF Unit"
        '
        'PicDf
        '
        Me.PicDf.BackColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(128, Byte), CType(128, Byte))
        Me.PicDf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicDf.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicDf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicDf.ForeColor = System.Drawing.Color.Blue
        Me.PicDf.Location = New System.Drawing.Point(8, 22)
        Me.PicDf.Name = "PicDf"
        Me.PicDf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicDf.Size = New System.Drawing.Size(92, 27)
        Me.PicDf.TabIndex = 16
        Me.PicDf.TabStop = True
        '
        'frmControls
        '
        Me.frmControls.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.frmControls.Controls.Add(Me.btnZoomOut)
        Me.frmControls.Controls.Add(Me.btnZoomIn)
        Me.frmControls.Controls.Add(Me.GroupBox1)
        Me.frmControls.Controls.Add(Me.picCompass)
        Me.frmControls.Controls.Add(Me.Label4)
        Me.frmControls.Controls.Add(Me.cmdLeft)
        Me.frmControls.Controls.Add(Me.cmdRight)
        Me.frmControls.Controls.Add(Me.cmdUp)
        Me.frmControls.Controls.Add(Me.Image1)
        Me.frmControls.Controls.Add(Me.Label2)
        Me.frmControls.Controls.Add(Me.lblACdist)
        Me.frmControls.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmControls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.frmControls, "Moving the Aircraft")
        Me.HelpProvider1.SetHelpNavigator(Me.frmControls, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.frmControls.Location = New System.Drawing.Point(398, 0)
        Me.frmControls.Name = "frmControls"
        Me.frmControls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.frmControls, True)
        Me.frmControls.Size = New System.Drawing.Size(109, 199)
        Me.frmControls.TabIndex = 5
        Me.frmControls.TabStop = False
        Me.frmControls.Text = "Aircraft"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnZoomOut.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomOut.Location = New System.Drawing.Point(4, 18)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(21, 17)
        Me.btnZoomOut.TabIndex = 34
        Me.btnZoomOut.Text = "-"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnZoomIn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomIn.Location = New System.Drawing.Point(82, 18)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(21, 17)
        Me.btnZoomIn.TabIndex = 33
        Me.btnZoomIn.Text = "+"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 116)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(109, 46)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Speed"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(70, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(22, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "nm"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(37, 42)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 31
        Me.Image1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(9, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(82, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Distance Flown"
        '
        'lblACdist
        '
        Me.lblACdist.BackColor = System.Drawing.Color.White
        Me.lblACdist.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblACdist.CausesValidation = False
        Me.lblACdist.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACdist.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACdist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACdist.Location = New System.Drawing.Point(17, 178)
        Me.lblACdist.Name = "lblACdist"
        Me.lblACdist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACdist.Size = New System.Drawing.Size(49, 16)
        Me.lblACdist.TabIndex = 6
        Me.lblACdist.Text = "0"
        Me.lblACdist.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdReveal
        '
        Me.cmdReveal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdReveal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReveal.CausesValidation = False
        Me.cmdReveal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReveal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReveal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.cmdReveal, "Reveal")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdReveal, System.Windows.Forms.HelpNavigator.Index)
        Me.cmdReveal.Location = New System.Drawing.Point(152, 418)
        Me.cmdReveal.Name = "cmdReveal"
        Me.cmdReveal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.cmdReveal, True)
        Me.cmdReveal.Size = New System.Drawing.Size(75, 36)
        Me.cmdReveal.TabIndex = 4
        Me.cmdReveal.TabStop = False
        Me.cmdReveal.Tag = "Reveal"
        Me.cmdReveal.Text = "&Reveal"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.CausesValidation = False
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpNavigator(Me.cmdHelp, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.cmdHelp.Location = New System.Drawing.Point(227, 418)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.cmdHelp, True)
        Me.cmdHelp.Size = New System.Drawing.Size(75, 36)
        Me.cmdHelp.TabIndex = 3
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Tag = "Help"
        Me.cmdHelp.Text = "Help"
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.CausesValidation = False
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.cmdStart, "New Search")
        Me.HelpProvider1.SetHelpNavigator(Me.cmdStart, System.Windows.Forms.HelpNavigator.Index)
        Me.cmdStart.Location = New System.Drawing.Point(2, 418)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.cmdStart, True)
        Me.cmdStart.Size = New System.Drawing.Size(75, 36)
        Me.cmdStart.TabIndex = 2
        Me.cmdStart.TabStop = False
        Me.cmdStart.Tag = "N"
        Me.cmdStart.Text = "&New Search"
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpNavigator(Me.cmdExit, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.cmdExit.Location = New System.Drawing.Point(302, 418)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.cmdExit, True)
        Me.cmdExit.Size = New System.Drawing.Size(75, 36)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.TabStop = False
        Me.cmdExit.Tag = "Exit"
        Me.cmdExit.Text = "Exit"
        '
        'Pic1
        '
        Me.Pic1.BackColor = System.Drawing.Color.White
        Me.Pic1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic1.Controls.Add(Me.lblBearing)
        Me.Pic1.Controls.Add(Me.lPopup)
        Me.Pic1.Controls.Add(Me.imgELT)
        Me.Pic1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pic1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpNavigator(Me.Pic1, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Pic1.Location = New System.Drawing.Point(0, 0)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.Pic1, True)
        Me.Pic1.Size = New System.Drawing.Size(388, 415)
        Me.Pic1.TabIndex = 0
        '
        'lblBearing
        '
        Me.lblBearing.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBearing.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
        Me.lblBearing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBearing.Location = New System.Drawing.Point(125, 394)
        Me.lblBearing.Name = "lblBearing"
        Me.lblBearing.Size = New System.Drawing.Size(156, 16)
        Me.lblBearing.TabIndex = 27
        Me.lblBearing.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblBearing.UseMnemonic = False
        Me.lblBearing.Visible = False
        '
        'lPopup
        '
        Me.lPopup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lPopup.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
        Me.lPopup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lPopup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lPopup.Location = New System.Drawing.Point(136, 64)
        Me.lPopup.Name = "lPopup"
        Me.lPopup.Size = New System.Drawing.Size(114, 63)
        Me.lPopup.TabIndex = 25
        Me.lPopup.UseMnemonic = False
        Me.lPopup.Visible = False
        '
        'imgELT
        '
        Me.imgELT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgELT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgELT.Image = CType(resources.GetObject("imgELT.Image"), System.Drawing.Image)
        Me.imgELT.Location = New System.Drawing.Point(52, 100)
        Me.imgELT.Name = "imgELT"
        Me.imgELT.Size = New System.Drawing.Size(32, 32)
        Me.imgELT.TabIndex = 23
        Me.imgELT.TabStop = False
        Me.imgELT.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGame, Me.mnuView, Me.mnuHelp})
        '
        'mnuGame
        '
        Me.mnuGame.Index = 0
        Me.mnuGame.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewGame, Me.mnuHint, Me.mnuReveal, Me.mnuSeparator, Me.mnuExit})
        Me.mnuGame.Text = "&Game"
        '
        'mnuNewGame
        '
        Me.mnuNewGame.Index = 0
        Me.mnuNewGame.Text = "&New Search"
        '
        'mnuHint
        '
        Me.mnuHint.Index = 1
        Me.mnuHint.Text = "H&int"
        '
        'mnuReveal
        '
        Me.mnuReveal.Index = 2
        Me.mnuReveal.Text = "&Reveal"
        '
        'mnuSeparator
        '
        Me.mnuSeparator.Index = 3
        Me.mnuSeparator.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "&Exit"
        '
        'mnuView
        '
        Me.mnuView.Index = 1
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZoomIn, Me.mnuZoomOut, Me.mnuShowGrid, Me.mnuShowSarsat, Me.mnuELTicon, Me.mnuShowAirport})
        Me.mnuView.Text = "View"
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Index = 0
        Me.mnuZoomIn.Text = "Zoom In"
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Index = 1
        Me.mnuZoomOut.Text = "Zoom Out"
        '
        'mnuShowGrid
        '
        Me.mnuShowGrid.Checked = True
        Me.mnuShowGrid.Index = 2
        Me.mnuShowGrid.RadioCheck = True
        Me.mnuShowGrid.Text = "Show Grid"
        '
        'mnuShowSarsat
        '
        Me.mnuShowSarsat.Checked = True
        Me.mnuShowSarsat.Index = 3
        Me.mnuShowSarsat.RadioCheck = True
        Me.mnuShowSarsat.Text = "Show SARSAT hits"
        '
        'mnuELTicon
        '
        Me.mnuELTicon.Checked = True
        Me.mnuELTicon.Index = 4
        Me.mnuELTicon.RadioCheck = True
        Me.mnuELTicon.Text = "Show ELT icon"
        '
        'mnuShowAirport
        '
        Me.mnuShowAirport.Checked = True
        Me.mnuShowAirport.Index = 5
        Me.mnuShowAirport.RadioCheck = True
        Me.mnuShowAirport.Text = "Show Airport"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuContents, Me.mnuDemo, Me.mnuAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.Index = 0
        Me.mnuContents.Text = "&Contents"
        '
        'mnuDemo
        '
        Me.mnuDemo.Index = 1
        Me.mnuDemo.Text = "&Demo"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "&About"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = -1
        Me.MenuItem1.Text = ""
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "ELT Search.chm"
        '
        'Form1
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(507, 483)
        Me.Controls.Add(Me.grpGPS)
        Me.Controls.Add(Me.cmdHint)
        Me.Controls.Add(Me.frmDF)
        Me.Controls.Add(Me.frmVOR)
        Me.Controls.Add(Me.frmControls)
        Me.Controls.Add(Me.cmdReveal)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.Pic1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(9, 37)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(500, 510)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "ELT Search"
        Me.TransparencyKey = System.Drawing.Color.BlanchedAlmond
        Me.frmVOR.ResumeLayout(False)
        Me.picCompass.ResumeLayout(False)
        Me.grpGPS.ResumeLayout(False)
        Me.frmDF.ResumeLayout(False)
        Me.frmControls.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Pic1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public MainMenu1 As System.Windows.Forms.MainMenu
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdHint As System.Windows.Forms.Button
    Public WithEvents PicDf As System.Windows.Forms.Panel
    Public WithEvents chkBearing As System.Windows.Forms.CheckBox
    Public WithEvents Signal1 As System.Windows.Forms.Label
    Public WithEvents frmDF As System.Windows.Forms.GroupBox
    Public WithEvents lblDME As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblVOR As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents frmVOR As System.Windows.Forms.GroupBox
    Public WithEvents lblHeading As System.Windows.Forms.Label
    Public WithEvents picCompass As System.Windows.Forms.Panel
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cmdLeft As System.Windows.Forms.PictureBox
    Public WithEvents cmdRight As System.Windows.Forms.PictureBox
    Public WithEvents cmdUp As System.Windows.Forms.PictureBox
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents frmControls As System.Windows.Forms.GroupBox
    Public WithEvents cmdReveal As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents imgELT As System.Windows.Forms.PictureBox
    Public WithEvents Pic1 As System.Windows.Forms.Panel
    Public WithEvents mnuNewGame As System.Windows.Forms.MenuItem
    Public WithEvents mnuHint As System.Windows.Forms.MenuItem
    Public WithEvents mnuReveal As System.Windows.Forms.MenuItem
    Public WithEvents mnuSeparator As System.Windows.Forms.MenuItem
    Public WithEvents mnuExit As System.Windows.Forms.MenuItem
    Public WithEvents mnuGame As System.Windows.Forms.MenuItem
    Public WithEvents mnuContents As System.Windows.Forms.MenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDemo As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents lPopup As System.Windows.Forms.Label
    Public WithEvents lblLon As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblLat As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents grpGPS As System.Windows.Forms.GroupBox
    Public WithEvents lblACdist As System.Windows.Forms.Label
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoomIn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoomOut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowGrid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowSarsat As System.Windows.Forms.MenuItem
    Friend WithEvents lblBearing As System.Windows.Forms.Label
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents rbDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbSignal As System.Windows.Forms.RadioButton
    Friend WithEvents mnuShowAirport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuELTicon As System.Windows.Forms.MenuItem

End Class
