Imports System.Globalization
Imports System.IO
Imports Dormeto.xDirectCad.DormeToCad

''' <summary>
''' Reads an ASCII DXF file (layers and LINE, CIRCLE, ARC, TEXT, POLYLINE, LWPOLYLINE entities)
''' and converts between RGB colours and AutoCAD colour indexes (ACI).
''' </summary>
Public Class ClassDXF2

    ''' <summary>
    ''' LoadDXF sets ELine, EText, EArc, ECircle and EPolyLine.
    ''' </summary>
    Public Enum EnumTipo
        ELine
        EText
        EArc
        EArcc
        ECircle
        EPolyLine
    End Enum

    ''' <summary>
    ''' One entity. Color is an ARGB value; for arcs and circles TextHeight holds the radius, for
    ''' polylines 1 marks a closed one. Angle and Ang2 are degrees.
    ''' </summary>
    Public Structure DXFElem
        Public Tipo As EnumTipo
        Public Vert() As Coord
        Public Color As Integer
        ''' <summary>
        ''' True when the entity had colour 0, 256 or no colour code. Color then holds its layer's
        ''' colour as it stood when the entity was read.
        ''' </summary>
        Public ColorByLayer As Boolean
        Public Layer As String
        Public Text As String
        Public TextHeight As Double
        Public Angle As Double
        Public Ang2 As Double
    End Structure

    Public Class DXFLayer
        Public Name As String
        Public Visible As Boolean = True
        ''' <summary>
        ''' 7 is also the index that AcadToRGB turns into black.
        ''' </summary>
        Public AcadColor As Long = 7
    End Class

    ''' <summary>
    ''' The colour written as 255 for layers: black, drawn in contrast with the background.
    ''' </summary>
    Public Shared ReadOnly ContrastColor As Color = Color.FromArgb(0, 0, 0)

    ''' <summary>
    ''' Layers(1) to Layers(LayerCount); Layers(0) is unused.
    ''' </summary>
    Public Layers As New List(Of DXFLayer) From {Nothing}
    ''' <summary>
    ''' Filled only by LoadDXF, in file order. Entities of kinds it does not handle are not kept.
    ''' </summary>
    Private ReadOnly elements As New List(Of DXFElem)

    Public ReadOnly Property LayerCount As Integer
        Get
            ' Layers(0) is the Nothing placeholder, so the count leaves it out: one layer read
            ' gives 1.
            Return Layers.Count - 1
        End Get
    End Property

    ''' <summary>
    ''' Index of the last element (-1 when there are none).
    ''' </summary>
    Public Function CountElements() As Integer
        ' A loop from 0 To CountElements() covers every element. An empty drawing gives -1, so
        ' such a loop runs no times.
        Return elements.Count - 1
    End Function

    Public Function Item(ByVal i As Integer) As DXFElem
        Return elements(i)
    End Function

#Region "ACI colours"
    ''' <summary>
    ''' Built on the first call to Palette and then shared by every instance.
    ''' </summary>
    Private Shared _palette() As Color

    ''' <summary>
    ''' The 256 ACI colours: 1 to 9 the standard ones, 10 to 249 24 hues in 5 shades each full and
    ''' half saturated, 250 to 255 greys.
    ''' </summary>
    Private Shared Function Palette() As Color()
        If _palette IsNot Nothing Then Return _palette
        Dim p(255) As Color
        p(0) = Color.Black
        Dim std() As Color = {Color.Red, Color.Yellow, Color.Lime, Color.Cyan, Color.Blue, Color.Magenta, Color.White, Color.FromArgb(128, 128, 128), Color.FromArgb(192, 192, 192)}
        ' Copied as plain red, green and blue values.
        For i As Integer = 1 To 9 : p(i) = Color.FromArgb(std(i - 1).R, std(i - 1).G, std(i - 1).B) : Next
        Dim shades() As Double = {1.0, 0.8, 0.6, 0.5, 0.3}
        For i As Integer = 10 To 249
            ' Ten indexes share a hue, with hues 15 degrees apart: 10 to 19 are hue 0, 20 to 29
            ' hue 15, and so on up to 240 to 249 at hue 345.
            Dim hue As Double = ((i - 10) \ 10) * 15
            ' Each pair of indexes shares a shade. (i-10) Mod 10 of 0 to 9 gives shade positions
            ' 0,0,1,1,2,2,3,3,4,4. Even i is full saturation and odd i half, so index 10 is
            ' (255,0,0) and index 11 is FromHsv(0, 0.5, 1) = (255,128,128).
            Dim v As Double = shades(((i - 10) Mod 10) \ 2)
            Dim s As Double = If(i Mod 2 = 0, 1.0, 0.5)
            p(i) = FromHsv(hue, s, v)
        Next
        Dim greys() As Integer = {51, 91, 132, 173, 214, 255}
        For i As Integer = 250 To 255 : p(i) = Color.FromArgb(greys(i - 250), greys(i - 250), greys(i - 250)) : Next
        _palette = p
        Return p
    End Function

    Private Shared Function FromHsv(ByVal h As Double, ByVal s As Double, ByVal v As Double) As Color
        ' HSV to RGB, with h in degrees and s and v from 0 to 1. c is the chroma, x the middle
        ' component, and m the amount added to all three.
        Dim c As Double = v * s, x As Double = c * (1 - Math.Abs((h / 60) Mod 2 - 1)), m As Double = v - c
        Dim r, g, b As Double
        ' The 60-degree sector picks which component gets c and which gets x. Hue 345 falls in
        ' sector 5, so red gets c and blue gets x.
        Select Case CInt(Math.Floor(h / 60)) Mod 6
            Case 0 : r = c : g = x
            Case 1 : r = x : g = c
            Case 2 : g = c : b = x
            Case 3 : g = x : b = c
            Case 4 : r = x : b = c
            Case Else : r = c : b = x
        End Select
        ' CInt rounds half to even, so 127.5 becomes 128.
        Return Color.FromArgb(CInt((r + m) * 255), CInt((g + m) * 255), CInt((b + m) * 255))
    End Function

    ''' <summary>
    ''' Nearest ACI colour; black gives 7, the colour drawn in contrast with the background.
    ''' </summary>
    Public Shared Function RGBToAcad(ByVal c As Color) As Long
        ' Tested before the search because index 7 is left out of the search below.
        If c.R = 0 AndAlso c.G = 0 AndAlso c.B = 0 Then Return 7
        Dim p() As Color = Palette()
        Dim best As Integer = 1, bestD As Double = Double.MaxValue
        ' Searches by squared RGB distance over indexes 1 to 255, and a tie keeps the lower index.
        ' Pure red gives 1 rather than 10, and white gives 255 because 7 is skipped.
        For i As Integer = 1 To 255
            If i = 7 Then Continue For
            Dim d As Double = (CInt(p(i).R) - c.R) ^ 2 + (CInt(p(i).G) - c.G) ^ 2 + (CInt(p(i).B) - c.B) ^ 2
            If d < bestD Then bestD = d : best = i
        Next
        Return best
    End Function

    ''' <summary>
    ''' RGB colour of an ACI index; 7 (and the by-block 0) give black.
    ''' </summary>
    Public Shared Function AcadToRGB(ByVal aci As Long) As Color
        ' A negative index, which marks a layer turned off, gives the same colour as its positive
        ' value.
        aci = Math.Abs(aci)
        ' 256 (by layer) also falls here as black. NewElem resolves it from the layer before
        ' calling.
        If aci = 7 OrElse aci = 0 OrElse aci > 255 Then Return Color.Black
        Return Palette()(CInt(aci))
    End Function
#End Region

#Region "Reader"
    ''' <summary>
    ''' Reads the file; False when it cannot be read or holds no DXF sections.
    ''' </summary>
    Public Function LoadDXF(ByVal fileName As String) As Boolean
        Dim lines() As String
        Try
            ' Any read failure returns False rather than an exception.
            lines = File.ReadAllLines(fileName)
        Catch ex As Exception
            Return False
        End Try
        Dim pairs As New List(Of KeyValuePair(Of Integer, String))
        ' Lines are taken as code/value pairs. An odd last line is ignored, and a code line that
        ' is not an integer makes the whole file fail.
        For i As Integer = 0 To lines.Length - 2 Step 2
            Dim code As Integer
            If Not Integer.TryParse(lines(i).Trim, code) Then Return False
            pairs.Add(New KeyValuePair(Of Integer, String)(code, lines(i + 1).Trim))
        Next
        ' Checked before any layer or entity is added, so a rejected file leaves this object
        ' unchanged.
        If Not pairs.Exists(Function(p) p.Key = 0 AndAlso p.Value = "SECTION") Then Return False

        Dim k As Integer = 0
        Dim poly As DXFElem = Nothing, inPoly As Boolean = False, polyVerts As New List(Of Coord)
        While k < pairs.Count
            ' Pairs before the first code 0 belong to no group and are skipped.
            If pairs(k).Key <> 0 Then k += 1 : Continue While
            Dim kind As String = pairs(k).Value
            Dim g As New Dictionary(Of Integer, String)
            ' Codes 10 and 20 are collected in full because LWPOLYLINE repeats them once per
            ' vertex, while g keeps only the first value of each code.
            Dim xs As New List(Of Double), ys As New List(Of Double)
            k += 1
            While k < pairs.Count AndAlso pairs(k).Key <> 0
                If pairs(k).Key = 10 Then xs.Add(Num(pairs(k).Value))
                If pairs(k).Key = 20 Then ys.Add(Num(pairs(k).Value))
                If Not g.ContainsKey(pairs(k).Key) Then g(pairs(k).Key) = pairs(k).Value
                k += 1
            End While
            ' Groups of other kinds, such as SECTION, TABLE and ENDSEC, are read and dropped.
            Select Case kind
                Case "LAYER"
                    If g.ContainsKey(2) Then
                        ' A negative colour marks a layer switched off. The layer is kept as not
                        ' visible, with the colour's absolute value. A layer with no code 62 gets
                        ' 7.
                        Dim c As Long = If(g.ContainsKey(62), CLng(Num(g(62))), 7)
                        Layers.Add(New DXFLayer With {.Name = g(2), .Visible = c >= 0, .AcadColor = Math.Abs(c)})
                    End If
                Case "LINE"
                    Dim e As DXFElem = NewElem(EnumTipo.ELine, g)
                    e.Vert = {Pt(g, 10, 20), Pt(g, 11, 21)}
                    elements.Add(e)
                Case "CIRCLE", "ARC"
                    Dim e As DXFElem = NewElem(If(kind = "ARC", EnumTipo.EArc, EnumTipo.ECircle), g)
                    e.Vert = {Pt(g, 10, 20)}
                    ' The radius goes in TextHeight. A CIRCLE has no codes 50 or 51, so its angles
                    ' stay 0.
                    e.TextHeight = Val(g, 40)
                    e.Angle = Val(g, 50)
                    e.Ang2 = Val(g, 51)
                    elements.Add(e)
                Case "TEXT"
                    Dim e As DXFElem = NewElem(EnumTipo.EText, g)
                    e.Vert = {Pt(g, 10, 20)}
                    e.Text = If(g.ContainsKey(1), g(1), "")
                    e.TextHeight = Val(g, 40)
                    e.Angle = Val(g, 50)
                    elements.Add(e)
                Case "LWPOLYLINE"
                    Dim e As DXFElem = NewElem(EnumTipo.EPolyLine, g)
                    Dim v As New List(Of Coord)
                    ' X and Y values are paired by position, and an unpaired extra coordinate is
                    ' dropped.
                    For i As Integer = 0 To Math.Min(xs.Count, ys.Count) - 1
                        v.Add(New Coord With {.x = xs(i), .y = ys(i)})
                    Next
                    e.Vert = v.ToArray
                    ' Bit 1 of flag 70 marks a closed polyline, stored as TextHeight 1.
                    e.TextHeight = If((CInt(Val(g, 70)) And 1) <> 0, 1, 0)
                    ' A polyline with no vertices is not kept.
                    If v.Count > 0 Then elements.Add(e)
                Case "POLYLINE"
                    ' POLYLINE, VERTEX and SEQEND arrive as separate groups, so the polyline is
                    ' held here until SEQEND. A new POLYLINE before SEQEND starts over and
                    ' replaces the unfinished one.
                    poly = NewElem(EnumTipo.EPolyLine, g)
                    poly.TextHeight = If((CInt(Val(g, 70)) And 1) <> 0, 1, 0)
                    polyVerts.Clear()
                    inPoly = True
                Case "VERTEX"
                    ' Only the position is taken from a vertex. A VERTEX outside a polyline is
                    ' ignored.
                    If inPoly Then polyVerts.Add(Pt(g, 10, 20))
                Case "SEQEND"
                    If inPoly AndAlso polyVerts.Count > 0 Then
                        poly.Vert = polyVerts.ToArray
                        elements.Add(poly)
                    End If
                    inPoly = False
            End Select
        End While
        Return True
    End Function

    Private Function NewElem(ByVal t As EnumTipo, ByVal g As Dictionary(Of Integer, String)) As DXFElem
        ' The layer is "0" when the entity names none.
        Dim e As New DXFElem With {.Tipo = t, .Layer = If(g.ContainsKey(8), g(8), "0")}
        ' No colour code means by layer (256), and 0 (by block) is treated the same way.
        Dim aci As Long = If(g.ContainsKey(62), CLng(Num(g(62))), 256)
        e.ColorByLayer = (aci = 256 OrElse aci = 0)
        If e.ColorByLayer Then
            ' Only layers read before this entity are found. A layer not yet known at this point
            ' gives 7, which is black.
            Dim l As DXFLayer = Layers.Find(Function(x) x IsNot Nothing AndAlso x.Name = e.Layer)
            aci = If(l Is Nothing, 7, l.AcadColor)
        End If
        e.Color = AcadToRGB(aci).ToArgb()
        Return e
    End Function

    Private Shared Function Pt(ByVal g As Dictionary(Of Integer, String), ByVal cx As Integer, ByVal cy As Integer) As Coord
        Return New Coord With {.x = Val(g, cx), .y = Val(g, cy)}
    End Function

    Private Shared Function Val(ByVal g As Dictionary(Of Integer, String), ByVal code As Integer) As Double
        Return If(g.ContainsKey(code), Num(g(code)), 0.0)
    End Function

    Private Shared Function Num(ByVal s As String) As Double
        Dim v As Double
        ' A value that does not parse as an invariant-culture number gives 0.
        Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, v)
        Return v
    End Function
#End Region

End Class

Namespace DormeToCad

''' <summary>
''' Writes an ASCII DXF file: header with the extents, the layer table, then the entities.
''' </summary>
Public Class DXF

    ''' <summary>
    ''' Set by OpenForOutput, and every W call needs it. OpenForOutput therefore comes before
    ''' WriteHeader and any entity, and CloseFile comes last.
    ''' </summary>
    Private sw As StreamWriter
    Private ReadOnly layerNames As New List(Of String)
    Private ReadOnly layerColors As New List(Of Long)

    ''' <summary>
    ''' Index of the layer used for entities written with no layer name.
    ''' </summary>
    Public Property CurrentLayer As Integer

    Public Sub ClearLayers()
        layerNames.Clear()
        layerColors.Clear()
    End Sub

    ''' <summary>
    ''' Layers must be added before WriteHeader to appear in the layer table. The position in this
    ''' list is the index that CurrentLayer refers to.
    ''' </summary>
    Public Sub AddLayer(ByVal name As String, ByVal color As Long)
        layerNames.Add(name)
        layerColors.Add(color)
    End Sub

    Public Sub OpenForOutput(ByVal fileName As String)
        sw = New StreamWriter(fileName, False)
    End Sub

    Public Sub CloseFile()
        If sw IsNot Nothing Then sw.Close()
        sw = Nothing
    End Sub

    Private Sub W(ByVal code As Integer, ByVal value As Object)
        Dim s As String
        If TypeOf value Is Double OrElse TypeOf value Is Single Then
            ' Written with at least one decimal and up to ten: 2 gives "2.0", and 1/3 gives
            ' "0.3333333333".
            s = CDbl(value).ToString("0.0#########", CultureInfo.InvariantCulture)
        Else
            s = Convert.ToString(value, CultureInfo.InvariantCulture)
        End If
        ' Group codes are right-aligned in three characters, e.g. "  8".
        sw.WriteLine(code.ToString.PadLeft(3))
        sw.WriteLine(s)
    End Sub

    Private Sub Entity(ByVal kind As String, ByVal layer As String, ByVal color As Long)
        W(0, kind)
        If String.IsNullOrEmpty(layer) Then
            ' An empty layer name falls back to the CurrentLayer entry. It becomes "0" when that
            ' index is out of range, e.g. when no layers were added.
            layer = If(CurrentLayer >= 0 AndAlso CurrentLayer < layerNames.Count, layerNames(CurrentLayer), "0")
        End If
        W(8, layer)
        ' Colour 0 means "by layer" for the objects (256 in the file).
        W(62, If(color = 0, 256, color))
    End Sub

    ''' <summary>
    ''' Header with the drawing extents and the layer table; the entities section is opened.
    ''' </summary>
    Public Sub WriteHeader(ByVal xmin As Double, ByVal ymin As Double, ByVal zmin As Double, ByVal xmax As Double, ByVal ymax As Double, ByVal zmax As Double)
        W(0, "SECTION") : W(2, "HEADER")
        W(9, "$EXTMIN") : W(10, xmin) : W(20, ymin) : W(30, zmin)
        W(9, "$EXTMAX") : W(10, xmax) : W(20, ymax) : W(30, zmax)
        W(0, "ENDSEC")
        W(0, "SECTION") : W(2, "TABLES")
        ' Code 70 carries the number of layer entries that follow.
        W(0, "TABLE") : W(2, "LAYER") : W(70, layerNames.Count)
        For i As Integer = 0 To layerNames.Count - 1
            ' Each layer is written with flags 0 and the CONTINUOUS linetype.
            W(0, "LAYER") : W(2, layerNames(i)) : W(70, 0) : W(62, layerColors(i)) : W(6, "CONTINUOUS")
        Next
        W(0, "ENDTAB")
        W(0, "ENDSEC")
        ' Entities written from here on belong to this section until WriteEOF closes it.
        W(0, "SECTION") : W(2, "ENTITIES")
    End Sub

    Public Sub WriteEOF()
        W(0, "ENDSEC")
        W(0, "EOF")
    End Sub

    Public Sub WriteLine_Renamed(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal layer As String, ByVal color As Long)
        Entity("LINE", layer, color)
        W(10, x1) : W(20, y1) : W(30, z1)
        W(11, x2) : W(21, y2) : W(31, z2)
    End Sub

    Public Sub WriteCircle(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal r As Double, ByVal layer As String, ByVal color As Long)
        Entity("CIRCLE", layer, color)
        W(10, x) : W(20, y) : W(30, z) : W(40, r)
    End Sub

    ''' <summary>
    ''' Arc counter-clockwise from a1 to a2 (degrees).
    ''' </summary>
    Public Sub WriteArc(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal r As Double, ByVal a1 As Double, ByVal a2 As Double, ByVal layer As String, ByVal color As Long)
        ' The smaller angle becomes the start, so an arc from 200 to 20 is written from 20 to 200.
        If a2 < a1 Then
            Dim t As Double = a1 : a1 = a2 : a2 = t
        End If
        Entity("ARC", layer, color)
        W(10, x) : W(20, y) : W(30, z) : W(40, r)
        ' Both angles are brought into 0 to 360: -30 gives 330, and 400 gives 40.
        W(50, (a1 Mod 360 + 360) Mod 360) : W(51, (a2 Mod 360 + 360) Mod 360)
    End Sub

    Public Sub WriteText(ByVal x As Double, ByVal y As Double, ByVal text As String, ByVal height As Double, ByVal angle As Double, ByVal layer As String, ByVal color As Long)
        Entity("TEXT", layer, color)
        W(10, x) : W(20, y) : W(30, 0.0) : W(40, height)
        ' Nothing text is written as an empty value.
        W(1, If(text, ""))
        W(50, angle)
    End Sub

    Public Sub WriteText(ByVal x As Double, ByVal y As Double, ByVal text As String, ByVal height As Double, ByVal layer As String, ByVal color As Long, ByVal style As String)
        ' The style argument is not written, and the text goes out at angle 0.
        WriteText(x, y, text, height, 0.0, layer, color)
    End Sub

    ''' <summary>
    ''' Starts a polyline; the vertices follow, then WritePolyLine_END.
    ''' </summary>
    Public Sub WritePolyLine_BEGIN(ByVal lastIndex As Integer, ByVal closed As Boolean, ByVal layer As String, ByVal color As Long)
        Entity("POLYLINE", layer, color)
        ' Code 66 set to 1 tells a reader that VERTEX groups follow. The 10/20/30 of the POLYLINE
        ' header are written as zero.
        W(66, 1)
        W(10, 0.0) : W(20, 0.0) : W(30, 0.0)
        W(70, If(closed, 1, 0))
        ' Kept as given, so the vertices and SEQEND repeat it. If it is Nothing they use "0", not
        ' the CurrentLayer fallback that Entity applies.
        polyLayer = layer
    End Sub

    Private polyLayer As String

    Public Sub WritePolyLine_VERTEX(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        W(0, "VERTEX") : W(8, If(polyLayer, "0"))
        W(10, x) : W(20, y) : W(30, z)
    End Sub

    Public Sub WritePolyLine_END()
        ' Ends the vertex sequence that WritePolyLine_BEGIN opened.
        W(0, "SEQEND") : W(8, If(polyLayer, "0"))
    End Sub

End Class

End Namespace
