Imports Dormeto.Framework
Imports Xunit

Public Class FrameworkTests

    <Fact>
    Public Sub Parentesi_WrapsInTheBracketAskedAndLeavesEmptyAlone()
        ' With no bracket given, round brackets are used.
        Assert.Equal("(a)", GsUtility.Parentesi("a"))
        Assert.Equal("[a]", GsUtility.Parentesi("a", "["))
        Assert.Equal("{a}", GsUtility.Parentesi("a", "{"))
        ' An empty string stays empty instead of becoming "[]".
        Assert.Equal("", GsUtility.Parentesi("", "["))
    End Sub

    <Fact>
    Public Sub FormatColor_PadsToEightHexDigits()
        ' 255 is &HFF, padded to eight hex digits, with two leading spaces and the trailing "&" of
        ' a VB long literal.
        Assert.Equal("  &H000000FF&", GsUtility.FormatColor(255))
    End Sub

    <Fact>
    Public Sub DegreesAndRadians_ConvertBothWays()
        Assert.Equal(CSng(Math.PI), GSMath.Rad(180.0F), 5)
        Assert.Equal(90.0F, GSMath.Degrees(CSng(Math.PI / 2)), 4)
        Assert.Equal(CSng(Math.PI / 4), GSMath.TrafGrRad(45), 5)
        Assert.Equal(45.0F, GSMath.TrafRadGr(Math.PI / 4), 4)
    End Sub

    <Fact>
    Public Sub Divisione_GivesZeroForAZeroDivisor()
        Dim m As New GSMath
        Assert.Equal(2.5F, m.Divisione(5, 2))
        ' A zero divisor gives 0 instead of infinity or an exception.
        Assert.Equal(0.0F, m.Divisione(5, 0))
    End Sub

    <Fact>
    Public Sub MinMax_PickTheRightValue()
        Dim m As New GSMath
        Assert.Equal(1.0F, m.MinimoAB(1, 2))
        Assert.Equal(2.0F, m.MaxAB(1, 2))
        ' 3.7 with 1.0 gives 4, the integer above 3.7.
        Assert.Equal(CShort(4), GSMath.MassimoIntero(3.7F, 1.0F))
        ' The result 3 comes from −3, so the largest absolute value is taken, not the largest
        ' signed one (which would be 2).
        Assert.Equal(3.0F, GSMath.VectorMax(New Single() {0, -3, 2}))
    End Sub

    <Fact>
    Public Sub ProdMat_MultipliesTwoByTwoMatrices()
        ' The arrays run from 0 to 2, but only the 1-based cells 1..2 are filled and read.
        Dim a(2, 2), b(2, 2), c(2, 2) As Single
        a(1, 1) = 1 : a(1, 2) = 2 : a(2, 1) = 3 : a(2, 2) = 4
        b(1, 1) = 5 : b(1, 2) = 6 : b(2, 1) = 7 : b(2, 2) = 8
        Call New GSMath().ProdMat(a, b, c)
        ' Row times column: 1·5+2·7 = 19, 1·6+2·8 = 22, 3·5+4·7 = 43, 3·6+4·8 = 50.
        Assert.Equal(19.0F, c(1, 1))
        Assert.Equal(22.0F, c(1, 2))
        Assert.Equal(43.0F, c(2, 1))
        Assert.Equal(50.0F, c(2, 2))
    End Sub

    <Fact>
    Public Sub LineIntersection_FindsThePointOrReportsParallelLines()
        Dim xi, yi As Double
        ' False means that the lines meet; the two diagonals of the unit square cross at (0.5,
        ' 0.5).
        Assert.False(GSMath.LINE_INTERSECTION(0, 0, 1, 1, 0, 1, 1, 0, xi, yi))
        Assert.Equal(0.5, xi, 9)
        Assert.Equal(0.5, yi, 9)
        ' The vertical line x = 2 meets y = 1 + x/2 at (2, 2), so vertical segments are handled
        ' too.
        Assert.False(GSMath.LINE_INTERSECTION(2, 0, 2, 5, 0, 1, 4, 3, xi, yi))
        Assert.Equal(2.0, xi, 9)
        Assert.Equal(2.0, yi, 9)
        ' True reports parallel lines: here both have slope 1, and below both are vertical.
        Assert.True(GSMath.LINE_INTERSECTION(0, 0, 1, 1, 0, 1, 1, 2, xi, yi))
        Assert.True(GSMath.LINE_INTERSECTION(0, 0, 0, 1, 1, 0, 1, 1, xi, yi))
    End Sub
End Class
