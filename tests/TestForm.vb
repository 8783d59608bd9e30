Imports System.Reflection
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The game's form, made and shown the way the program does it, for tests that run one at a time.
''' </summary>
Module TestForm
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' The shown form. With fresh, the old one is disposed (closing it would end the process) and
    ''' a new one loads, setting up a search as at start.
    ''' </summary>
    Function Game(Optional ByVal fresh As Boolean = False) As Form1
        ' The console runner names the program's folder without the trailing separator that the
        ' program's file names are appended to.
        Dim setup = CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", Hidden).GetValue(AppDomain.CurrentDomain), AppDomainSetup)
        If Not setup.ApplicationBase.EndsWith("/") Then setup.ApplicationBase &= "/"
        If fresh Then
            Form1.DefInstance.Dispose()
            Form1.DefInstance = Nothing
        End If
        Dim f = Form1.DefInstance
        If Not f.Visible Then f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' A new search (New Search) with known sites: the aircraft at 40 N 80 W, the ELT and the VOR
    ''' where given, and the DF signal without its random factor. The ELT counts as not yet heard,
    ''' whatever the random sites of New Search gave.
    ''' </summary>
    Function Scene(ByVal eLat As Single, ByVal eLon As Single, Optional ByVal vLat As Single = 41, Optional ByVal vLon As Single = 81) As Form1
        Dim f = Game()
        f.cmdStart.PerformClick()
        fDFvaries = False
        APlat = 40 : APlon = 80 : AClat = 40 : AClon = 80
        ELTlat = eLat : ELTlon = eLon
        VORlat = vLat : VORlon = vLon
        DFsig_togo = 0
        DrawMap()
        Return f
    End Function

    ''' <summary>Raises a control's Click as a mouse click does.</summary>
    Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Types a key on the form.</summary>
    Sub Press(ByVal key As Char)
        GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(Form1.DefInstance, {New KeyPressEventArgs(key)})
    End Sub

    Public BoxTitle As String

    ''' <summary>
    ''' Runs act, which opens a message box, closes the box from a timer, and returns its text
    ''' (its title goes to BoxTitle).
    ''' </summary>

    Function BoxText(ByVal act As Action) As String
        Dim text As String = Nothing
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box In Application.OpenForms.Cast(Of Form).Where(Function(b) b.GetType.Name = "MessageBoxForm").ToList
                                   BoxTitle = box.Text
                                   text = box.GetType.GetField("msgbox_text", Hidden).GetValue(box)
                                   box.Close()
                               Next
                           End Sub
        t.Start()
        act()
        t.Stop()
        Return text
    End Function
End Module
