' Models a rectangle entity for the CAD canvas: an insert point, a signed width and height, a
' rotation angle, and border and fill styling. Draw converts the geometry to pixels through CAD's
' conversion methods and paints it into either the canvas bitmap or the print graphics, branching
' on FillMode. The hatch fill uses private state that must first be set through
' setHatchPatternFromFile or setHatchPattern. Vertex, PerimeterPoits and DrawGrips each build the
' same four corners from InsertPoint plus Width and Height; ToDXT exports those corners and OnGrip
' hit-tests them. Clone copies geometry, styling and hatch state into a new instance.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO

Namespace DormeToCad.Objects

  <Serializable()> _
  Partial Public Class GCadRectangle
    Inherits GCadObjBase
    Implements IDisposable
    ''' <summary>
    ''' The corner the other three are offset from by Width and Height; both offsets may be
    ''' negative, and Draw shifts the box so it still extends from this point in the signed
    ''' direction.
    ''' </summary>
    Public Property InsertPoint As GCadPoint

    ''' <summary>
    ''' Degrees, because Matrix.Rotate and Graphics.RotateTransform take degrees; every rotation in
    ''' this class pivots on InsertPoint.
    ''' </summary>
    Public Property Angle As Single

    Public Property BorderColor As System.Drawing.Color ' RGB(0, 0, 0)

    Public Property BorderWidth As Single ' = 1

    Public Property BorderStyle As DashStyle ' = vbSolid
    Public Property Width As Single
    Public Property Height As Single

    Public Property GradientMode As LinearGradientMode
    Public Property GradientColor1 As System.Drawing.Color ' RGB(0, 0, 255)
    Public Property GradientColor2 As System.Drawing.Color ' RGB(255, 0, 0)
    ''' <summary>
    ''' Works as an opacity percentage: Draw turns it into alpha as Transparency * 2.55, so 100 is
    ''' opaque (255) and 0 is invisible.
    ''' </summary>
    Public Property Transparency As Single ' = 100 (0 - 100)

    Public Property FillMode As EnumFill
    ''' <summary>
    ''' A file path opened as a Bitmap by Draw, and read only when FillMode is Bitmap.
    ''' </summary>
    Public Property FillTexture As String
    Public Property FillColor As System.Drawing.Color

    ''' <summary>
    ''' CAD starts as PubFun.dcTemp, and every pixel conversion and drawing target in this class
    ''' goes through CAD. The hatch name starts empty, so a Hatch fill draws nothing until a hatch
    ''' setter is called, because File.Exists("") is False.
    ''' </summary>
    Public Sub New()


      MyBase.New(EnumObjectType.ERectangle)

      Me.IsPixelWidth = True
      Me.InsertPoint = New GCadPoint()
      Me.Angle = 0
      Me.Width = 0
      Me.Height = 0

      Me.FillMode = EnumFill.None
      Me.FillColor = Color.Transparent

      Me.BorderColor = Color.Black
      Me.BorderStyle = Drawing2D.DashStyle.Solid

      Me.FillTexture = ""
      Me.GradientColor1 = Color.Blue
      Me.GradientColor2 = Color.Red
      Me.GradientMode = LinearGradientMode.Horizontal
      Me.Transparency = 100
      Me.CAD = PubFun.dcTemp
      Me.BorderWidth = 1.0F
      _hPName = ""
      _hPAngle = Nothing
      _hPLineColor = Nothing
      _hPBackColor = Nothing
      _hPFactor = Nothing
      Me.IsPixelWidth = True
      _hIsContent = 0

    End Sub

    ''' <summary>
    ''' Returns the rotated bounds in drawing units, with Y set to the bounds' Bottom rather than
    ''' Top. Example: InsertPoint (0,0), Width 20, Height 10, Angle 0 gives corners (0,-10),
    ''' (20,-10), (20,0), (0,0); the bounds have Top -10 and Bottom 0, so the result is (0, 0, 20,
    ''' 10).
    ''' </summary>
    Public Overrides Function Rectangle() As RectangleF

      Dim intArr(3) As Point
      intArr(0) = New Point(Me.InsertPoint.x, Me.InsertPoint.y - Math.Abs(Me.Height))
      intArr(1) = New Point(Me.InsertPoint.x + Me.Width, Me.InsertPoint.y - Math.Abs(Me.Height))
      intArr(2) = New Point(Me.InsertPoint.x + Me.Width, Me.InsertPoint.y + Me.Height - Math.Abs(Me.Height))

      intArr(3) = New Point(Me.InsertPoint.x, Me.InsertPoint.y + Me.Height - Math.Abs(Me.Height))
      Dim ntype(3) As Byte
      ntype(0) = 0
      ntype(1) = 1
      ntype(2) = CType(1, Byte)
      ntype(3) = CType(1, Byte)
      ' Type 0 starts the figure and type 1 adds a line to each following point; only the points
      ' matter here, because the path is used just for its bounds.
      Dim RectangleV As New GraphicsPath(intArr, ntype)
      'rotation
      Dim mx As New Drawing2D.Matrix
      ' Translate, rotate, then translate back, so the corners turn around InsertPoint rather than
      ' around the coordinate origin.
      mx.Translate(Me.InsertPoint.x, Me.InsertPoint.y)
      mx.Rotate(-Me.Angle)
      mx.Translate(-Me.InsertPoint.x, -Me.InsertPoint.y)
      RectangleV.Transform(mx)
      Dim rec As RectangleF = RectangleV.GetBounds()

      Dim xNew As New RectangleF(rec.Left, rec.Bottom, rec.Width, rec.Height)
      Return xNew
    End Function
    ''' <summary>
    ''' Pixel-space counterpart of Rectangle, spanning from y - Height to y and rotating around
    ''' InsertPoint's pixel position. Draw's Gradient branch uses it as the brush rectangle.
    ''' </summary>
    Public Overrides Function RectangleDrawn() As RectangleF
      Dim intArr(3) As Point
      intArr(0) = New Point(Me.CAD.xToPix(Me.InsertPoint.x), Me.BaseYToPix(Me.InsertPoint.y - Me.Height))
      intArr(1) = New Point(Me.BaseXToPix(Me.InsertPoint.x + Me.Width), Me.BaseYToPix(Me.InsertPoint.y - Me.Height))
      intArr(2) = New Point(Me.BaseXToPix(Me.InsertPoint.x + Me.Width), Me.BaseYToPix(Me.InsertPoint.y + Me.Height - Me.Height))
      intArr(3) = New Point(Me.BaseXToPix(Me.InsertPoint.x), Me.BaseYToPix(Me.InsertPoint.y + Me.Height - Me.Height))
      Dim ntype(3) As Byte
      ntype(0) = CType(0, Byte)
      ntype(1) = CType(1, Byte)
      ntype(2) = CType(1, Byte)
      ntype(3) = CType(1, Byte)

      Dim RectangleV As New GraphicsPath(intArr, ntype)
      Dim mx As New System.Drawing.Drawing2D.Matrix
      mx.Translate(Me.InsertPoint.xPix, Me.InsertPoint.yPix)
      mx.Rotate(-Me.Angle)
      mx.Translate(-Me.InsertPoint.xPix, -Me.InsertPoint.yPix)
      RectangleV.Transform(mx)
      Dim rec As RectangleF = RectangleV.GetBounds()

      Dim xNew As New RectangleF(rec.Left, rec.Bottom, rec.Width, rec.Height)
      Return xNew
    End Function

    Public Overrides Sub Draw()

      Dim pn As New Pen(Me.BorderColor)
      pn.DashStyle = Me.BorderStyle
      ' In drawing units, the width is measured as the pixel distance between xToPix(BorderWidth)
      ' and xToPix(0), so any offset in the mapping cancels. Example: if xToPix(u) = 2u + 50,
      ' BorderWidth 3 gives |56 - 50| = 6 pixels.
      If (Not Me.IsPixelWidth) AndAlso Me.BorderWidth <> 0 Then
        ' è bello, non ho parole!!!
        pn.Width = Math.Abs((Me.CAD.xToPix((Me.BorderWidth))) - (Me.CAD.xToPix(0)))
      Else
        pn.Width = Me.BorderWidth
      End If

      Dim g As Graphics
      ' Print preview draws into CAD.PrintGr, which this method does not dispose. Otherwise it
      ' creates a Graphics on CAD.BMP, which is disposed at the end of the method.
      If Me.CAD.PrintPreview Then
        g = Me.CAD.PrintGr
        If Me.IsPixelWidth Then
          ' A pixel-based pen width is divided by the printer DPI and multiplied by
          ' PrinterScaleUser, so the border keeps its size on the printed page.
          pn.Width = pn.Width / g.DpiX * Me.CAD.PrinterScaleUser
        End If
      Else
        g = Graphics.FromImage(Me.CAD.BMP)
        g.SmoothingMode = Me.CAD.Cnvs.DrawSmoothingMode
      End If

      Dim x As Single = Me.InsertPoint.xPix
      Dim y As Single = Me.InsertPoint.yPix

      ' Pixel magnitudes of the sides; the signs of Width and Height are handled separately
      ' through dx and dy.
      Dim w As Single = Math.Abs((Me.CAD.xToPix(Math.Abs(Me.Width))) - (Me.CAD.xToPix(0)))
      Dim h As Single = Math.Abs((Me.CAD.yToPix(Math.Abs(Me.Height))) - (Me.CAD.yToPix(0)))

      Dim dy As Single
      ' dx and dy move the top-left corner so the box grows from the insert point in the signed
      ' direction. Example, not inverted: Height 10 gives dy = h, so the box spans y - h to y;
      ' Height -10 gives dy = 0, so it spans y to y + h. IsInverted swaps these two cases.
      If PubFun.IsInverted Then
        dy = If(Me.Height < 0, h, 0.0F)
      Else
        dy = If(Me.Height < 0, 0.0F, h)
      End If
      Dim dx As Single = If(Me.Width < 0, w, 0.0F)

      Select Case Me.FillMode
        Case EnumFill.None

          ' In the rotated branch, the appended translation follows the rotation, so the box turns
          ' around the insert pixel and is drawn at (-dx, -dy). Restoring the saved state keeps
          ' the rotation from affecting later drawing on a shared Graphics.
          If Me.Angle = 0 Then
            g.DrawRectangle(pn, x - dx, y - dy, w, h)
          Else

            Dim state As GraphicsState = g.Save()
            g.TranslateTransform(x, y, MatrixOrder.Append)

            If Not PubFun.IsInverted Then
              g.RotateTransform(-Me.Angle)
            Else
              g.RotateTransform(Me.Angle)
            End If
            g.DrawRectangle(pn, -dx + 0, -dy + 0, w, h)
            g.Restore(state)
          End If
        Case EnumFill.Bitmap
          ' The texture is copied into a new Bitmap and the file-backed source is disposed at
          ' once, so the image file is not held open while drawing.
          Dim bSrc As New System.Drawing.Bitmap(Me.FillTexture)
          Dim b As New System.Drawing.Bitmap(bSrc)
          bSrc.Dispose()
          Dim br As New TextureBrush(b, WrapMode.Tile)
          Dim bmpClone As System.Drawing.Bitmap = Nothing

          'draws a transparency texture
          If Me.Transparency <> 100 Then

            bmpClone = DirectCast(b.Clone(), System.Drawing.Bitmap)
            ' Only the alpha row is scaled: a Transparency of 40 multiplies each pixel's alpha by
            ' 40/100 = 0.4.
            Dim matable As Single()() = New Single()() {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, _
            New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, Me.Transparency / 100, 0}, New Single() {0, 0, 0, 0, 1}}

            Dim cMatrix As New System.Drawing.Imaging.ColorMatrix(matable)
            Dim attributes As New System.Drawing.Imaging.ImageAttributes()

            attributes.SetColorMatrix(cMatrix, System.Drawing.Imaging.ColorMatrixFlag.Default, System.Drawing.Imaging.ColorAdjustType.Bitmap)

            ' The clone is cleared to white before the faded texture is drawn onto it, so lowering
            ' the alpha blends the texture toward white rather than toward what lies beneath the
            ' rectangle.
            Dim gr As Graphics = Graphics.FromImage(bmpClone)
            gr.Clear(Color.White)
            gr.DrawImage(b, New System.Drawing.Rectangle(0, 0, b.Width, b.Height), 0, 0, b.Width, b.Height, GraphicsUnit.Pixel, attributes)
            gr.Dispose()
            attributes.Dispose()
            br.Dispose()
            br = New TextureBrush(bmpClone)
          End If
          'Zoom Scale texture
          Dim e As New Matrix
          ' Translating the brush to the box's top-left anchors the tiles to the rectangle, so
          ' they move with it instead of staying fixed to the canvas origin.
          br.TranslateTransform(x - dx, y - dy)

          Dim sx As Single = 1
          Dim sy As Single = 1
          If Me.CAD.PrintPreview Then
            br.ScaleTransform(Utilities.ImagePrintScaleFactor(CAD, g), Utilities.ImagePrintScaleFactor(CAD, g))
          End If


          ' Here the border is drawn before the fill, so the fill covers the inner half of the
          ' stroke; the Color and Hatch branches fill first.
          If Me.Angle = 0 Then
            g.DrawRectangle(pn, x - dx, y - dy, w, h)
            g.FillRectangle(br, x - dx, y - dy, w, h)
          Else
            Dim state1 As GraphicsState = g.Save()
            g.TranslateTransform(x, y, MatrixOrder.Append)
            If Not PubFun.IsInverted Then
              g.RotateTransform(-Me.Angle)
            Else
              g.RotateTransform(Me.Angle)
            End If

            g.DrawRectangle(pn, -dx + 0, -dy + 0, w, h)
            g.FillRectangle(br, -dx + 0, -dy + 0, w, h)
            g.Restore(state1)
          End If
          ' Disposes every GDI object created in this branch; the clone exists only when
          ' Transparency is not 100.
          br.Dispose()
          b.Dispose()
          If bmpClone IsNot Nothing Then bmpClone.Dispose()
        Case EnumFill.Color
          ' Example: Transparency 40 gives alpha CInt(102) = 102. A value outside 0 to 100 gives
          ' an alpha outside 0 to 255, which Color.FromArgb rejects with an exception.
          Dim brush As New SolidBrush(Color.FromArgb(CInt(Me.Transparency * 2.55), Me.FillColor))

          Dim ScaleX As Single = 1
          Dim ScaleY As Single = 1
          If Me.Angle = 0 Then
            g.FillRectangle(brush, x - dx, y - dy, w, h)
            g.DrawRectangle(pn, x - dx, y - dy, w, h)
          Else
            Dim state As GraphicsState = g.Save()
            g.TranslateTransform(x, y, MatrixOrder.Append)

            If Not PubFun.IsInverted Then
              g.RotateTransform(-Me.Angle)
            Else
              g.RotateTransform(Me.Angle)
            End If

            g.FillRectangle(brush, -dx + 0, -dy + 0, w, h)
            g.DrawRectangle(pn, -dx + 0, -dy + 0, w, h)
            g.Restore(state)
          End If
          brush.Dispose()

        Case EnumFill.Gradient
          ' LinearGradientBrush throws on a rectangle with zero width or height, so a degenerate
          ' box skips drawing, border included.
          If Me.RectangleDrawn.Width > 0 AndAlso Me.RectangleDrawn.Height > 0 Then
            Dim brush As New Drawing2D.LinearGradientBrush(Me.RectangleDrawn(), Color.FromArgb(CInt(Me.Transparency * 2.55), Me.GradientColor1), Color.FromArgb(CInt(Me.Transparency * 2.55), Me.GradientColor2), Me.GradientMode)


            Dim ScaleX As Single = 1
            Dim ScaleY As Single = 1
            If Me.Angle = 0 Then
              g.DrawRectangle(pn, x - dx, y - dy, w, h)
              g.FillRectangle(brush, x - dx, y - dy, w, h)
            Else
              Dim state As GraphicsState = g.Save()
              g.TranslateTransform(x, y, MatrixOrder.Append)

              If Not PubFun.IsInverted Then
                g.RotateTransform(-Me.Angle)
              Else
                g.RotateTransform(Me.Angle)
              End If

              g.DrawRectangle(pn, -dx + 0, -dy + 0, w, h)
              g.FillRectangle(brush, -dx + 0, -dy + 0, w, h)
              g.Restore(state)
            End If
            brush.Dispose()
          End If
        Case EnumFill.Hatch
          ' Draws only when the pattern is content-based or its file exists; otherwise neither the
          ' fill nor the border is drawn.
          If _hIsContent <> 0 OrElse File.Exists(_hPName) Then

          ' A nonzero _hIsContent passes _hPName as hatch content instead of as a file path; the
          ' Using block disposes the brush.
          Using brush As TextureBrush = If(_hIsContent <> 0, HatchPattern.PatternFromHatchContent(_hPName, _hPAngle, _hPLineColor, _hPBackColor, _hPFactor), HatchPattern.PatternFromFile(_hPName, _hPAngle, _hPLineColor, _hPBackColor, _hPFactor))
            'Zoom Scale texture
            If Me.CAD.PrintPreview Then
              brush.ScaleTransform(Utilities.ImagePrintScaleFactor(CAD, g), Utilities.ImagePrintScaleFactor(CAD, g))
            End If

            If Me.Angle = 0 Then
              g.FillRectangle(brush, x - dx, y - dy, w, h)
              g.DrawRectangle(pn, x - dx, y - dy, w, h)
            Else
              Dim state As GraphicsState = g.Save()
              g.TranslateTransform(x, y, MatrixOrder.Append)

              If Not PubFun.IsInverted Then
                g.RotateTransform(-Me.Angle)
              Else
                g.RotateTransform(Me.Angle)
              End If

              g.FillRectangle(brush, -dx + 0, -dy + 0, w, h)
              g.DrawRectangle(pn, -dx + 0, -dy + 0, w, h)
              g.Restore(state)
            End If
          End Using
          End If
      End Select

      ' Grips and the debug outline are drawn after the shape, so they appear on top of it.
      If Me.ShowGrips Then
        Me.DrawGrips()
      End If

      If Me.CAD.DebugOn Then
        DrawPerimeter(g)
      End If

      ' Disposes only the Graphics this method created; the print Graphics belongs to CAD.
      If Me.CAD.PrintPreview = False Then
        g.Dispose()
      End If

      pn.Dispose()

    End Sub
    ''' <summary>
    ''' Debug aid: draws a 3-pixel violet dashed outline of Rectangle()'s box, converted back to
    ''' pixels.
    ''' </summary>
    Private Sub DrawPerimeter(ByVal gr As Graphics)
      Dim rect As RectangleF = Me.Rectangle()
      Dim t As PointF = New PointF(Me.CAD.xToPix(rect.X), Me.CAD.yToPix(rect.Y))
      Dim t1 As PointF = New PointF(Me.CAD.xToPix(rect.X + rect.Width), Me.CAD.yToPix(rect.Y))
      Dim t2 As PointF = New PointF(Me.CAD.xToPix(rect.X + rect.Width), Me.CAD.yToPix(rect.Y + rect.Height))
      Dim t3 As PointF = New PointF(Me.CAD.xToPix(rect.X), Me.CAD.yToPix(rect.Y + rect.Height))

      Using pn As New Pen(Color.Violet, 3) With {.DashStyle = Drawing2D.DashStyle.Dash}
        gr.DrawLine(pn, t, t1)
        gr.DrawLine(pn, t1, t2)
        gr.DrawLine(pn, t2, t3)
        gr.DrawLine(pn, t3, t)
      End Using

    End Sub
    ''' <summary>
    ''' Draws 4-pixel black grips at the corners, in the same order as Vertex: the insert point,
    ''' then +Width, then +Width and +Height, then +Height.
    ''' </summary>
    Public Sub DrawGrips()
      Dim AllPoints(3) As GCadPoint
      AllPoints(0) = Me.InsertPoint
      AllPoints(1) = DirectCast(AllPoints(0).Clone, GCadPoint)
      AllPoints(2) = DirectCast(AllPoints(0).Clone, GCadPoint)
      AllPoints(3) = DirectCast(AllPoints(0).Clone, GCadPoint)

      AllPoints(1).x += Me.Width
      AllPoints(2).x += Me.Width
      AllPoints(2).y += Me.Height
      AllPoints(3).y += Me.Height

      For i As Integer = 0 To AllPoints.Length - 1

        AllPoints(i).Width = 4
        AllPoints(i).Color = Color.Black
        AllPoints(i).DrawGrip()
      Next i

    End Sub
    ''' <summary>
    ''' Any fill mode other than None counts as filled.
    ''' </summary>
    Protected Overrides Function IsFilled() As Boolean
      Return (Me.FillMode <> ClassEnum.EnumFill.None)
    End Function
    ''' <summary>
    ''' Example: InsertPoint (5,5), Width 10, Height -4 gives (5,5), (15,5), (15,1), (5,1).
    ''' </summary>
    Public Overrides ReadOnly Property Vertex As GCadPoint()
      Get
        Dim AllPoints(3) As GCadPoint
        AllPoints(0) = Me.InsertPoint
        AllPoints(1) = DirectCast(AllPoints(0).Clone, GCadPoint)
        AllPoints(2) = DirectCast(AllPoints(0).Clone, GCadPoint)
        AllPoints(3) = DirectCast(AllPoints(0).Clone, GCadPoint)

        AllPoints(1).x += Me.Width
        AllPoints(2).x += Me.Width
        AllPoints(2).y += Me.Height
        AllPoints(3).y += Me.Height

        Return AllPoints
      End Get

    End Property
    ''' <summary>
    ''' Same corners as Vertex, returned as a shallow copy of the array; ToDXT and OnGrip read the
    ''' corners from here.
    ''' </summary>
    Public Overrides ReadOnly Property PerimeterPoits As GCadPoint()
      Get
        Dim AllPoints(3) As GCadPoint
        AllPoints(0) = Me.InsertPoint
        AllPoints(1) = DirectCast(AllPoints(0).Clone, GCadPoint)
        AllPoints(2) = DirectCast(AllPoints(0).Clone, GCadPoint)
        AllPoints(3) = DirectCast(AllPoints(0).Clone, GCadPoint)

        AllPoints(1).x += Me.Width
        AllPoints(2).x += Me.Width
        AllPoints(2).y += Me.Height
        AllPoints(3).y += Me.Height

        Return DirectCast(AllPoints.Clone, GCadPoint())
      End Get
    End Property
#Region "Hatch Implement"
    ' Metodo utilizzabile esternamente
    Private _hPName As String
    Private _hPAngle As Single
    Private _hPLineColor As Color
    Private _hPBackColor As Color
    Private _hPFactor As Single
    ''' <summary>
    ''' Used as a flag: 0 means _hPName is a file path, and nonzero means it is hatch content.
    ''' setHatchPattern stores True, which converts to -1.
    ''' </summary>
    Private _hIsContent As Single
    Public ReadOnly Property HatchPatternName() As String
      Get
        Return _hPName
      End Get
    End Property


    ' Setta il pattern da file
    ' Sono esposte anche le altre funzioni necessarie 
    Public Sub setHatchPatternFromFile(fileName As String, rotation As Single,
lineColor As Color, fillColor As Color, factor As Single)
      ' A missing, empty or nonexistent file is ignored, and the previous pattern is kept.
      If fileName IsNot Nothing AndAlso fileName <> "" AndAlso File.Exists(fileName) Then
        _hPName = fileName
        _hPAngle = rotation
        _hPLineColor = lineColor
        _hPBackColor = fillColor
        _hPFactor = factor
        _hIsContent = 0
      End If
    End Sub

    ' Setta il pattern 
    Public Sub setHatchPattern(fileName As String, rotation As Single,
lineColor As Color, fillColor As Color, factor As Single)
      ' No checks are made here: fileName is later handed to PatternFromHatchContent as the
      ' pattern content.
      _hPName = fileName
      _hPAngle = rotation
      _hPLineColor = lineColor
      _hPBackColor = fillColor
      _hPFactor = factor
      _hIsContent = True
    End Sub
#End Region

    ''' <summary>
    ''' Colour 0 is written when the object takes its colour from the layer. The four corners are
    ''' written, then the first is repeated to close the outline, and y is negated when the view is
    ''' inverted.
    ''' </summary>
    Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)

      Dim col As Long = 0
      If Me.ColorByLayer Then
        col = 0
      Else
        col = Dormeto.xDirectCad.ClassDXF2.RGBToAcad(Me.BorderColor)
      End If
      Dim pntArr() As GCadPoint = Me.PerimeterPoits
      Dim lastIdx As Integer = pntArr.Length - 1
      DXFTarget.WritePolyLine_BEGIN(lastIdx, False, Me.LayerName, col)
      Dim i As Integer

      If Not PubFun.IsInverted Then

        For i = 0 To lastIdx
          DXFTarget.WritePolyLine_VERTEX(pntArr(i).x, pntArr(i).y, 0)

        Next
        DXFTarget.WritePolyLine_VERTEX(pntArr(0).x, pntArr(0).y, 0)
      Else

        For i = 0 To lastIdx
          DXFTarget.WritePolyLine_VERTEX(pntArr(i).x, -pntArr(i).y, 0)

        Next
        DXFTarget.WritePolyLine_VERTEX(pntArr(0).x, -pntArr(0).y, 0)
      End If


      DXFTarget.WritePolyLine_END()

    End Sub

    ''' <summary>
    ''' Returns the default GripResult when grips are hidden. Otherwise the first corner hit wins,
    ''' and VertIdx is 0 to 3 in Vertex order.
    ''' </summary>
    Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
      Dim res As GripResult
      If Not Me.ShowGrips Then Return res

      Dim Ptime As GCadPoint() = Me.PerimeterPoits
      Dim i As Integer
      For i = 0 To Ptime.Length - 1
        ' Each corner's own OnGrip runs only with its ShowGrips set, so it is switched on before
        ' the test.
        Ptime(i).ShowGrips = True
        res = Ptime(i).OnGrip(x, y)
        If res.Valid Then
          res.ObjID = Me.ID
          res.VertIdx = i
          Return res
        End If
      Next
      Return res
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
      ' disposedValue makes repeated Dispose calls do nothing. Assigning Nothing resets each
      ' value-type property to its default, for example Angle to 0.
      If Not Me.disposedValue Then
        If disposing Then
        End If

        Me.InsertPoint = Nothing
        Me.Angle = Nothing
        Me.Width = Nothing
        Me.Height = Nothing


        Me.FillMode = Nothing
        Me.FillColor = Nothing
        Me.BorderColor = Nothing
        Me.BorderStyle = Nothing
        Me.FillTexture = ""
        Me.GradientColor1 = Nothing
        Me.GradientColor2 = Nothing
        Me.GradientMode = Nothing
        Me.Transparency = Nothing
        Me.CAD = Nothing
        _hPName = ""
        _hPAngle = Nothing
        _hPLineColor = Nothing
        _hPBackColor = Nothing
        _hPFactor = Nothing
      End If
      Me.disposedValue = True
    End Sub

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
      ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(disposing As Boolean).
      Dispose(True)
    End Sub
#End Region
    ''' <summary>
    ''' The copy is built through the constructor, so its CAD stays PubFun.dcTemp instead of this
    ''' object's CAD. The hatch fields are copied directly because they have no public setters.
    ''' </summary>
    Public Overrides Function Clone() As Object
      Dim ret As New GCadRectangle
      ret.InsertPoint = DirectCast(Me.InsertPoint.Clone, GCadPoint)
      ret.Angle = Me.Angle
      ret.Width = Me.Width
      ret.Height = Me.Height
      ret.FillMode = Me.FillMode
      ret.FillColor = Me.FillColor
      ret.BorderColor = Me.BorderColor
      ret.BorderStyle = Me.BorderStyle
      ret.FillTexture = Me.FillTexture
      ret.GradientColor1 = Me.GradientColor1
      ret.GradientColor2 = Me.GradientColor2
      ret.GradientMode = Me.GradientMode
      ret.Transparency = Me.Transparency
      ret.LayerName = Me.LayerName
      ret.Name = Me.Name
      ret.Tag = Me.Tag
      ret._hPName = Me._hPName
      ret._hPAngle = Me._hPAngle
      ret._hPLineColor = Me._hPLineColor
      ret._hPBackColor = Me._hPBackColor
      ret._hPFactor = Me._hPFactor
      ret.IsPixelWidth = Me.IsPixelWidth
      ret.BorderWidth = Me.BorderWidth
      ret._hIsContent = Me._hIsContent
      ret.Visible = Me.Visible
      Return ret
    End Function

    ''' <summary>
    ''' When True, BorderWidth is in pixels; when False, Draw converts it from drawing units.
    ''' </summary>
    Public Property IsPixelWidth As Boolean
  End Class

End Namespace
