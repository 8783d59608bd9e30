Imports System.IO

Public Class HelpTests
    <Fact> Public Sub HelpButtonOpensTheCompiledHelpFileBesideTheProgram()
        Dim f = Game()
        ' Mono starts the viewer named by MONO_HELP_VIEWER with the file's path; this one notes it.
        Dim seen = Path.GetTempFileName()
        Dim viewer = Path.GetTempFileName()
        ' The script writes its first argument, the path Mono hands the viewer, into the seen file
        ' without a newline.
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & seen & "'" & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        f.cmdHelp.PerformClick()
        Dim opened = ""
        ' The viewer runs in its own process, so the file is polled for up to 5 seconds: 50 tries,
        ' 100 ms apart.
        For i = 1 To 50
            opened = File.ReadAllText(seen)
            If opened <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ELT Search.chm"), opened)
        ' Compiled HTML help files begin with the ASCII signature ITSF.
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(opened), 0, 4))
        Assert.Equal(opened, f.HelpProvider1.HelpNamespace)
    End Sub
End Class
