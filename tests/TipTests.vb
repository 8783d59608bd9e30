Public Class TipTests
    <Fact> Public Sub FirstTipShowsOnceTenSecondsPassWithoutFlying()
        ' The ELT is out of hearing, so no signal tip comes first.
        Dim f = Scene(38.5, 78.5)
        Delay(9000)
        Assert.False(f.lPopup.Visible)
        Delay(5000)
        Assert.True(f.lPopup.Visible)
        Assert.Contains("Click the three arrows", f.lPopup.Text)
    End Sub
End Class
