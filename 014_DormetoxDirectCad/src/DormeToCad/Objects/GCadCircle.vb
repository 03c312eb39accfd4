' Models a circle in world coordinates and turns it into screen or print-preview drawing, hit
' tests, grip handles, DXF output, copies and a polygon approximation. Center and Radius are the
' only geometry; every other result is derived from them through the pixel conversions on the base
' class. Draw chooses a target surface from the shared CAD object, then strokes and fills
' according to FillMode. Vertex exposes the center and one point on the rim, and both the grip
' drawing and the grip hit test walk that pair in order.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace DormeToCad.Objects
<Serializable()> _
Public Class GCadCircle
    Inherits GCadObjBase

    'Variabili Locali
    Public Property Center As GCadPoint
    Public Property Radius As Single
    Public Property BorderColor As System.Drawing.Color
    Public Property FillColor As System.Drawing.Color
    Public Property FillTexture As String
    Public Property FillMode As ClassEnum.EnumFill
    Public Property BorderWidth As Single
    Public Property Transparency As Single
    Public Property GradientColor1 As Color
    Public Property GradientColor2 As Color
    Public Property GradientMode As LinearGradientMode
    Public Property Tag As String

    'Costructor \\
    Public Sub New()
        ' Each new circle takes its CAD context from PubFun.dcTemp, so that must be set before
        ' construction. Transparency 100 means fully opaque, and the circle has no fill until
        ' FillMode changes.
        MyBase.New(ClassEnum.EnumObjectType.ECircle)

        CAD = PubFun.dcTemp

        _Center = New GCadPoint With {.x = 0, .y = 0, .z = 0}
        _Radius = 0
        _BorderColor = System.Drawing.Color.Black
        _FillColor = System.Drawing.Color.White
        _FillTexture = ""
        _FillMode = ClassEnum.EnumFill.None
        _BorderWidth = 1
        _GradientColor1 = System.Drawing.Color.Blue
        _GradientColor2 = System.Drawing.Color.Red
        _GradientMode = LinearGradientMode.Horizontal
        _Transparency = 100
        _Tag = ""

    End Sub

#Region "Geometric Function and Draw"
    Public Overrides Function Rectangle() As System.Drawing.RectangleF
        Dim Rect As System.Drawing.RectangleF

        ' World-space bounding box: a center of (10,5) and a radius of 3 give the box (7,2) with a
        ' size of 6 by 6.
        Rect = New RectangleF(Center.x - Radius, Center.y - Radius, 2 * Radius, 2 * Radius)

        Return Rect

    End Function
    Public Overrides Function RectangleDrawn() As System.Drawing.RectangleF
        Dim x1 As Single = CSng(BaseXToPix(Center.x - Radius))
        Dim x2 As Single = CSng(BaseXToPix(Center.x + Radius))
        Dim y1 As Single = CSng(BaseYToPix(Center.y - Radius))
        Dim y2 As Single = CSng(BaseYToPix(Center.y + Radius))
        ' The Y conversion can reverse the axis direction, so Min and Max rebuild a box with
        ' positive width and height whatever the sign.
        RectangleDrawn = RectangleF.FromLTRB(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2))
    End Function
    Public Overrides Sub Draw()
        Dim xPix As Single
        Dim yPix As Single
        Dim RadiusPix As Single
        Dim myRectangleF As RectangleF

        xPix = Center.xPix
        yPix = Center.yPix
        ' Subtracting the pixel position of 0 cancels the offset and leaves only the scaled
        ' length, and Abs keeps it positive. The horizontal scale serves both axes, so the outline
        ' always stays a circle.
        RadiusPix = Math.Abs(BaseXToPix(Radius) - BaseXToPix(0))

        'definisco il rettangolo per disegnare l'oggetto
        myRectangleF = New RectangleF(xPix - RadiusPix, yPix - RadiusPix, 2 * RadiusPix, 2 * RadiusPix)

        'definisco la penna
        Dim myPen As System.Drawing.Pen = New Pen(BorderColor, Me.BorderWidth)
        Dim GrMain As Graphics

        ' In preview the shared printer Graphics is used as it is, and the pen width is rescaled
        ' by its DpiX and the user print scale. Otherwise a Graphics is opened on the canvas
        ' bitmap and released at the end of Draw.
        If CAD.PrintPreview Then
            GrMain = CAD.PrintGr
            myPen.Width = Me.BorderWidth / GrMain.DpiX * CAD.PrinterScaleUser
        Else
            GrMain = Graphics.FromImage(CAD.BMP)
            GrMain.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
        End If

        GrMain.DrawEllipse(myPen, myRectangleF)

        Select Case FillMode
            Case ClassEnum.EnumFill.None
                GrMain.DrawEllipse(myPen, myRectangleF)
                myPen.Dispose()

            Case ClassEnum.EnumFill.Bitmap
                'necessita di due elementi myTextureBmp TextureBrush
                Dim srcTextureBmp As Bitmap = New Bitmap(FillTexture)
                Dim myTextureBmp As Bitmap = New System.Drawing.Bitmap(srcTextureBmp)
                srcTextureBmp.Dispose()
                Dim myTextureBrush As TextureBrush = New TextureBrush(myTextureBmp, WrapMode.Tile)
                If Me.Transparency <> 100 Then
                    'create a duplicate bitmap
                    Dim duplicateBmp As Bitmap = CType(myTextureBmp.Clone, Bitmap)
                    'define color matrix that reduce opacity
                    Dim colorMatrixElements()() As Single = {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, Me.Transparency / 100, 0}, New Single() {0, 0, 0, 0, 1}}
                    Dim colorMatrix As ColorMatrix = New ColorMatrix(colorMatrixElements)
                    Dim imageAttributes As ImageAttributes = New ImageAttributes()

                    'set image attributes to use color matrix object
                    imageAttributes.SetColorMatrix(colorMatrix, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)

                    Dim Gr As Graphics = Graphics.FromImage(duplicateBmp)
                    ' The faded texture is drawn over a white background, so lower Transparency
                    ' values wash the tiles toward white.
                    Gr.Clear(System.Drawing.Color.White)
                    'redraw bitmap on it self using color matrix to reduce
                    'opacity
                    Gr.DrawImage(myTextureBmp, New System.Drawing.Rectangle(0, 0, myTextureBmp.Width, myTextureBmp.Height), 0, 0, myTextureBmp.Width, myTextureBmp.Height, GraphicsUnit.Pixel, imageAttributes)
                    Gr.Dispose()
                    imageAttributes.Dispose()

                    'recreate TextureBrush with duplicate bitmap with reduced
                    'opacity
                    myTextureBrush.Dispose()
                    myTextureBrush = New TextureBrush(duplicateBmp)
                    duplicateBmp.Dispose()


                End If

                'Per allineare la texture all'oggetto
                Dim myTransformMatrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix
                ' Vertex(0) is the center, so the tiling is anchored at the circle's center pixel
                ' and moves with the circle when it is panned or moved.
                myTransformMatrix.Translate(Me.Vertex(0).xPix, Me.Vertex(0).yPix)

                myTextureBrush.MultiplyTransform(myTransformMatrix)

                'Ingrandimento Texture su carta
                Dim ScaleTransfX As Single
                Dim ScaleTransfY As Single

                ScaleTransfX = 1
                ScaleTransfY = 1

                'Ridefinisco il pennello perchè se richiamato non prende le modifiche
                myPen.Dispose()
                myPen = New Pen(Me.BorderColor)
                myPen.Width = Me.BorderWidth

                If CAD.PrintPreview Then
                    myPen.Width = myPen.Width / GrMain.DpiX * CAD.PrinterScaleUser
                    ScaleTransfX = 0.26458333
                    ScaleTransfY = 0.26458333

                    ' The texture is scaled down only in preview, so its tiles keep a size on
                    ' paper that fits the printer surface.
                    myTextureBrush.ScaleTransform(ScaleTransfX, ScaleTransfY)
                End If

                GrMain.FillEllipse(myTextureBrush, myRectangleF)
                GrMain.DrawEllipse(myPen, myRectangleF)

                myPen.Dispose()
                myTextureBrush.Dispose()
                myTextureBmp.Dispose()

            Case ClassEnum.EnumFill.Color
                ' Transparency runs from 0 to 100 and maps to alpha 0 to 255. For example, 50
                ' gives CInt(127.5), which is 128.
                Dim myBrush As SolidBrush = New SolidBrush(Color.FromArgb(CInt(Me.Transparency * 2.55), Me.FillColor))

                Dim ScaleTransfX As Single = 1
                Dim ScaleTransfY As Single = 1

                'Ridefinisco il pennello perchè se richiamato non prende le modifiche
                myPen.Dispose()
                myPen = New Pen(Me.BorderColor)
                myPen.Width = Me.BorderWidth
                If CAD.PrintPreview Then
                    myPen.Width = myPen.Width / GrMain.DpiX * CAD.PrinterScaleUser
                End If

                GrMain.FillEllipse(myBrush, myRectangleF)
                GrMain.DrawEllipse(myPen, myRectangleF)

                myPen.Dispose()
                myBrush.Dispose()

            Case ClassEnum.EnumFill.Gradient
                'necessita di un elemento myLinearGradientBrush
                Dim myLinearGradientBrush As LinearGradientBrush
                ' The gradient spans the circle's pixel bounding box, so its two colours meet the
                ' outline at opposite edges in the direction set by GradientMode.
                myLinearGradientBrush = New LinearGradientBrush(Me.RectangleDrawn, Color.FromArgb(CInt(Me.Transparency * 2.55), Me.GradientColor1), Color.FromArgb(CInt(Me.Transparency * 2.55), Me.GradientColor2), Me.GradientMode)


                Dim ScaleTransfX As Single = 1
                Dim ScaleTransfY As Single = 1

                'Ridefinisco il pennello perchè se richiamato non prende le modifiche
                myPen.Dispose()
                myPen = New Pen(Me.BorderColor)
                myPen.Width = Me.BorderWidth
                If CAD.PrintPreview Then
                    myPen.Width = myPen.Width / GrMain.DpiX * CAD.PrinterScaleUser
                End If

                ' In preview this anti-alias setting stays on the shared printer Graphics after
                ' Draw returns.
                GrMain.SmoothingMode = SmoothingMode.AntiAlias

                GrMain.FillEllipse(myLinearGradientBrush, myRectangleF)
                GrMain.DrawEllipse(myPen, myRectangleF)

                myPen.Dispose()
                myLinearGradientBrush.Dispose()

        End Select

        'Imposto i Grip
        If Me.ShowGrips Then
            ' Grips are drawn in Vertex order, center first and then the rim point.
            For Each tmpGripDot As GCadPoint In Me.Vertex
                tmpGripDot.Color = Color.Black
                tmpGripDot.DrawGrip()
            Next
        End If

        ' Only the Graphics created here on the canvas bitmap is disposed. The printer Graphics
        ' belongs to CAD.
        If Not CAD.PrintPreview Then GrMain.Dispose()

    End Sub
    
    Protected Overrides Function IsFilled() As Boolean
        ' Any fill mode other than None counts as filled.
        Return FillMode <> ClassEnum.EnumFill.None
    End Function

#End Region

#Region "Object Properties"
    Public Overrides ReadOnly Property Vertex() As GCadPoint()
        Get
            ' Index 0 is the center and index 1 is the rim point at angle zero, (x + Radius, y).
            ' OnGrip reports these indices as VertIdx.
            Dim Ris(1) As GCadPoint

            Ris(0) = New GCadPoint
            Ris(0).Width = 8
            ' This assignment replaces the point created just above, so that point's Width of 8
            ' does not carry over to the center entry.
            Ris(0) = Center

            Ris(1) = New GCadPoint
            Ris(1).Width = 8
            Ris(1).x = Ris(0).x + Radius
            Ris(1).y = Ris(0).y

            Return Ris

        End Get
    End Property

#End Region

    Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)

        Dim Color As Long

        ' Colour 0 is written when the colour follows the layer. Otherwise the border colour is
        ' converted with RGBToAcad.
        If ColorByLayer Then
            Color = 0
        Else
            Color = ClassDXF2.RGBToAcad(BorderColor)
        End If

        'Chiusura Circonferenza
        If Not PubFun.IsInverted Then
            DXFTarget.WriteCircle(Center.x, Center.y, 0, Radius, LayerName, Color)
        Else
            DXFTarget.WriteCircle(Center.x, -Center.y, 0, Radius, LayerName, Color)
        End If

    End Sub

    Public Overrides Function IsInside(ByVal x As Single, ByVal y As Single) As Boolean
        Dim myDist As Double

        ' The test is made in pixels and hits the outline rather than the interior. It compares
        ' the point's pixel distance from the center with the pixel radius.
        myDist = (Me.BaseXToPix(x) - Center.xPix) ^ 2 + (Me.BaseYToPix(y) - Center.yPix) ^ 2
        ' A hit needs a distance within half the pixel tolerance of the rim. With a 20 px radius
        ' and a tolerance of 6, distances strictly between 17 and 23 return True.
        If Math.Abs(Math.Sqrt(myDist) - (BaseXToPix(Me.Radius) - BaseXToPix(0))) < CAD.TollerancePixel / 2 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
        ' With grips hidden the result is Nothing, so callers must allow for a null result.
        If Not Me.ShowGrips Then Return Nothing

        Dim IsGrip As GripResult = Nothing
        Dim multiGrip As GCadPoint() = Me.Vertex

        For i As Integer = 0 To multiGrip.Length - 1
            multiGrip(i).ShowGrips = True
            ' The center is tested before the rim point, and the first valid grip wins. It is
            ' tagged with this object's ID and its vertex index.
            IsGrip = multiGrip(i).OnGrip(x, y)
            If IsGrip.Valid = True Then
                IsGrip.ObjID = Me.ID
                IsGrip.VertIdx = i

                Return IsGrip
            End If

        Next

        ' If no grip matches, the last invalid result from the rim point is returned.
        Return IsGrip
    End Function


    'Copy \\
    Public Overrides Function Clone() As Object
        ' The copy gets its CAD context from its own constructor, not from this object. ID is not
        ' copied.
        Dim rCircle As New GCadCircle

        'Proprieta Circonferenza
        rCircle.Center = CType(Center.Clone, GCadPoint)
        rCircle.Radius = Radius
        rCircle.BorderColor = BorderColor
        rCircle.FillColor = FillColor
        rCircle.FillTexture = FillTexture
        rCircle.FillMode = FillMode
        rCircle.BorderWidth = BorderWidth
        rCircle.GradientColor1 = GradientColor1
        rCircle.GradientColor2 = GradientColor2
        rCircle.GradientMode = GradientMode
        rCircle.Transparency = Transparency
        rCircle.Tag = Tag

        rCircle.LayerName = LayerName
        rCircle.ColorByLayer = ColorByLayer
        rCircle.Name = Name
        rCircle.Visible = Visible

        Return rCircle

    End Function

    ' PERIMETER POINTS
    Public Overrides ReadOnly Property PerimeterPoits() As GCadPoint()
        Get
            'Divide prima la Cerchio in segmenti
            Dim totSegments As Integer = 64
            ' The circle becomes 64 points, one every 2π/64 radians (5.625 degrees).
            Dim arrVertex As GCadPoint() = New GCadPoint(totSegments - 1) {}
            Dim angStep As Double = 0
            Dim angStep2 As Double = 2 * Math.PI / totSegments

            For i As Integer = 0 To totSegments - 1
                arrVertex(i) = New GCadPoint()
                ' The points start at angle zero, (Center.x + Radius, Center.y), and go toward
                ' positive Y. The last point sits at 354.375 degrees, and the first point is not
                ' repeated to close the loop.
                arrVertex(i).x = Center.x + Radius * Math.Cos(angStep)
                arrVertex(i).y = Center.y + Radius * Math.Sin(angStep)
                angStep += angStep2
            Next

            Return arrVertex
        End Get
    End Property

End Class
End Namespace
