Public Class TipTests
    <Fact> Public Sub FirstTipShowsOnceTenSecondsPassWithoutFlying()
        Dim f = Game(fresh:=True)
        Delay(9000)
        Assert.False(f.lPopup.Visible)
        Delay(5000)
        Assert.True(f.lPopup.Visible)
        Assert.Contains("Click the three arrows", f.lPopup.Text)
    End Sub
End Class
