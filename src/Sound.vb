''' <summary>
''' The Windows PlaySound call that PlayElt makes: a file name, a module handle (not used for a
''' file) and flags, where 1 plays without waiting. Backed by SoundPlayer. Returns 1 when the
''' sound plays, and 0 when the file can't be played, without ending the program.
''' </summary>
Module Sound
    Public Function PlaySound(ByVal fn As String, ByVal hmod As Integer, ByVal flags As Integer) As Integer
        Dim player As New System.Media.SoundPlayer(fn)
        Try
            ' Loading first, so a missing or broken file fails here and not on another thread.
            player.Load()
            If flags And 1 Then
                player.Play()
                ' With no sound device, Mono's player never ends a sound: it keeps a pool thread
                ' busy until it is stopped. So it is stopped once the sound is over: its data (all
                ' but the 44-byte header) over its byte rate (at offset 28), and a little more.
                Dim wav = IO.File.ReadAllBytes(fn)
                Task.Delay(1000 * (wav.Length - 44) \ BitConverter.ToInt32(wav, 28) + 100).ContinueWith(Sub(t) player.Stop())
            Else
                player.PlaySync()
            End If
            Return 1
        Catch
            Return 0
        End Try
    End Function
End Module
