Imports ConversioniSysRiferimento
Imports Xunit

Public Class GeoConverterTests

    <Fact>
    Public Sub DegreesAndDms_ConvertBothWays()
        Dim g As New GeoConverter
        ' Here "453015" is 45°30'15", that is 45 + 30/60 + 15/3600 = 45.504167, and a leading "S"
        ' makes the value negative.
        Assert.Equal(45.504167F, g.GmsToGrd("453015"), 4)
        Assert.Equal(-45.504167F, g.GmsToGrd("S453015"), 4)
        ' Back to DMS the degrees are padded to three digits, giving "045" + "30" + "15".
        Assert.Equal("0453015", g.GrdToGms(45.504167F))
        ' -10.999999° rounds to 11°00'00" instead of 10°59'60".
        Assert.Equal("-0110000", g.GrdToGms(-10.999999F))
        ' The padded form drops the leading zero of the degrees and separates the parts with dots.
        Assert.Equal("45.30.15", g.GmsToPaddedGms("0453015"))
        Assert.Equal("0453015", g.PaddedGmsToGms("45.30.15"))
        Assert.Equal(45.504167F, g.PaddedGmsToGrd("45.30.15"), 4)
        Assert.Equal(CSng(45.504167 * Math.PI / 180), g.GmsToRad("453015"), 5)
    End Sub

    <Fact>
    Public Sub UtmRoundTrip_OnAKnownPoint()
        Dim g As New GeoConverter
        Dim n, e As Double, zone As String = ""
        ' Rome, Colosseum, on WGS-84 (ellipsoid 23).
        g.LLtoUTM(23, 41.890251, 12.492373, n, e, zone)
        ' Longitude 12.49° falls in UTM zone 33 (12°–18° E), and latitude 41.89° N falls in band T
        ' (40°–48° N).
        Assert.Equal("33 T", zone)
        Assert.InRange(e, 291900.0, 292000.0)
        Assert.InRange(n, 4640600.0, 4640700.0)
        Dim lat, lng As Double
        g.UTMtoLL(23, n, e, zone, lat, lng)
        ' Going back to latitude and longitude must return the starting point to five decimals.
        Assert.Equal(41.890251, lat, 5)
        Assert.Equal(12.492373, lng, 5)
    End Sub

    <Fact>
    Public Sub EllipsoidList_IsOneBasedWithWgs84Last()
        Dim names = New GeoConverter().ListaRefEllipsoid()
        ' An upper bound of 23 with "Airy" at 1 shows that index 0 is left unused.
        Assert.Equal(23, UBound(names))
        Assert.Equal("Airy", names(1))
        Assert.Contains("WGS", names(23))
    End Sub

    <Fact>
    Public Sub InputChecks_AcceptGoodAndRefuseBadInput()
        Dim g As New GeoConverter
        Assert.True(g.IsLatGms_p("45.30.15"))
        ' 91° is outside the latitude range and 61 minutes is not a valid minute value.
        Assert.False(g.IsLatGms_p("91.00.00"))
        Assert.False(g.IsLatGms_p("45.61.15"))
        Assert.True(g.IsLngGms_p("-120.30.15"))
        Assert.False(g.IsLngGms_p("12x30.15"))
        Assert.True(g.IsUTMZone("33 T"))
        ' Zone numbers run from 1 to 60, and a zone without its band letter is refused.
        Assert.False(g.IsUTMZone("61 T"))
        Assert.False(g.IsUTMZone("33"))
    End Sub

    <Fact>
    Public Sub Mercator_SouthPoleMapsAsTheNorthPole()
        Dim g As New GeoConverter
        ' Only symmetry is checked: the value for −90° must lie within 10 of minus the value for
        ' +90°, whether it is given in degrees or as an "S" string.
        Assert.InRange(g.LatGrdToMm(-90), -g.LatGrdToMm(90) - 10, -g.LatGrdToMm(90) + 10)
        Assert.InRange(g.LatGmsToMm("S0900000"), -g.LatGmsToMm("0900000") - 10, -g.LatGmsToMm("0900000") + 10)
    End Sub
End Class
