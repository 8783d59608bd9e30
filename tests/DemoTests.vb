''' <summary>
''' Checks that the Demo menu flies the aircraft to within one step of the ELT, reveals it, and
''' reports the miles flown.
''' </summary>
Public Class DemoTests
    <Fact> Public Sub DemoFliesToTheEltAndReveals()
        Dim f = Game()
        Dim dist, brg As Single
        Dim text = BoxText(Sub() f.mnuDemo.PerformClick())
        DistBrg(AClat, AClon, ELTlat, ELTlon, dist, brg)
        Assert.InRange(dist, 0.0F, ACspd)
        Assert.True(ACdist > 0)
        Assert.True(fReveal)
        Assert.False(f.cmdReveal.Enabled)
        Assert.StartsWith("You flew " & Format(ACdist, "##0"), text)
    End Sub
End Class
