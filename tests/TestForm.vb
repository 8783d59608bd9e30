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
    ''' Runs act, which opens a message box, closes the box from a timer, and returns its text.
    ''' </summary>
    Function BoxText(ByVal act As Action) As String
        Dim text As String = Nothing
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box In Application.OpenForms.Cast(Of Form).Where(Function(b) b.GetType.Name = "MessageBoxForm").ToList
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
