''' <summary>
''' Loading sets the title and a 4-degree window with its top-left at 42 N 82 W. It puts the
''' aircraft at the airport with nothing flown, the ELT and VOR inside the window, and the GPS panel
''' in view.
''' </summary>
Public Class StartTests
    <Fact> Public Sub LoadingTheFormSetsUpASearchAtTheAirport()
        Dim f = Game(fresh:=True)
        Assert.Equal("ELT Search", f.Text)
        Assert.Equal({42.0F, 82.0F, 4.0F, 4.0F}, {mLat, mLon, mWid, mHgt})
        Assert.Equal({APlat, APlon}, {AClat, AClon})
        Assert.InRange(ELTlat, 38.0F, 42.0F)
        Assert.InRange(ELTlon, 78.0F, 82.0F)
        Assert.InRange(VORlat, 38.0F, 42.0F)
        Assert.InRange(VORlon, 78.0F, 82.0F)
        Assert.Equal(0.0F, ACdist)
        Assert.Equal("0", f.lblACdist.Text)
        Assert.Equal(LL2String(AClat) & " N", f.lblLat.Text)
        Assert.True(f.ClientRectangle.Contains(f.grpGPS.Bounds), $"GPS panel {f.grpGPS.Bounds} outside {f.ClientRectangle}")
    End Sub
End Class
