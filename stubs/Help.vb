''' <summary>
''' Stand-in for the two calls that Form1 makes on System.Windows.Forms.Help. Under Mono,
''' Help.ShowPopup is an empty method, so the hints never showed: here the popup is a ToolTip.
''' ShowHelp hands on to the real one, which works under Mono.
''' </summary>
Module Help
    ' One tip for every popup, so a new hint replaces the one before.
    Private ReadOnly tip As New System.Windows.Forms.ToolTip

    Public Sub ShowHelp(ByVal parent As Control, ByVal url As String)
        System.Windows.Forms.Help.ShowHelp(parent, url)
    End Sub

    ''' <summary>
    ''' Shows caption at location, a point on the screen. A click does not close a ToolTip under
    ''' Mono as it closes the Windows popup, so it hides itself after ten seconds.
    ''' </summary>
    Public Sub ShowPopup(ByVal parent As Control, ByVal caption As String, ByVal location As Point)
        tip.Show(caption, parent, parent.PointToClient(location), 10000)
    End Sub
End Module
