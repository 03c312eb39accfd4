Imports Dormeto.xDirectCad.DormeToCad.Drawing
Imports Dormeto.xDirectCad.DormeToCad.Drawing.Class_3D
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Drawing.MathModule

Namespace DormeToCad.Objects
   ''' <summary>
   ''' Canvas element that prints Text inside the box XLeft..XRight, YBottom..YTop. Justification
   ''' and VAlign values other than 1 or 2 fall back to near alignment.
   ''' </summary>
   <Serializable()>
   Public Class GCadPrintToRect
      Inherits GCadObjBase

#Region " Variables "

      ''' <summary>
      ''' Upper-left x coordinate of rectangle in which to print.
      ''' </summary>
      Public Property XLeft As Single
      ''' <summary>
      ''' Upper-left y coordinate of rectangle in which to print.
      ''' </summary>
      Public Property YTop As Single
      ''' <summary>
      ''' Lower-right x coordinate of rectangle in which to print.
      ''' </summary>
      Public Property XRight As Single
      ''' <summary>
      ''' Lower-right y coordinate of rectangle in which to print.
      ''' </summary>
      Public Property YBottom As Single
      ''' <summary>
      ''' Controls horizontal justification of printed text [0: left-justify, 1: center, 2: right-justify].
      ''' </summary>
      Public Property Justification As Integer
      ''' <summary>
      ''' Sets or returns the text color.
      ''' </summary>
      Public Property TextColor As System.Drawing.Color
      ''' <summary>
      ''' Sets or returns text to be printed.
      ''' </summary>
      Public Property Text As String
      ''' <summary>
      ''' Sets or returns a Font object to use when printing text.
      ''' </summary>
      Public Property Font As System.Drawing.Font
      ''' <summary>
      ''' Sets width of rectangle forming the border.
      ''' </summary>
      ''' <remarks>
      ''' The border width of an object.  Thickness is measured in pixels. 
      ''' Thickness = 0 produces the thinest width line and is very important if 
      ''' you want your drawing to be printable on PostScript printers (such as 
      ''' Apple's Laser Writers). The thickness can be changed as well as the 
      ''' color of the line. For visible objects (all but, group and polyline 
      ''' objects) changing HighLight to TRUE will produce a greater line 
      ''' thickness (plus one) of the border line. More precise control of the 
      ''' border line of the object can be achieved using the BrushXXX and 
      ''' PenXXX properties.
      ''' </remarks>
      Public Property BorderWidth As Single
      ''' <summary>
      ''' Displays rectangle around area.
      ''' </summary>
      Public Property showBorder As Boolean
      ''' <summary>
      ''' Controls vertical justification of printed text [0: top-justify, 1: middle, 2: bottom-justify].
      ''' </summary>
      Public Property VAlign As Integer

      ''' <summary>
      ''' Overall bounding rectangle of object.
      ''' </summary>
      Dim _rectangle As System.Drawing.RectangleF

#End Region

#Region " Public Procedures "
      Public Sub New()
         MyBase.New(ClassEnum.EnumObjectType.EPrintToText)
         BorderWidth = 1.0F
         TextColor = System.Drawing.Color.Black
         Text = ""
         Font = New System.Drawing.Font("Arial", 12.0F)
         CAD = PubFun.dcTemp
         XLeft = 0.0F
         YTop = 0.0F
         XRight = 0.0F
         YBottom = 0.0F
         Justification = 0
         VAlign = 0
      End Sub
      ''' <summary>
      ''' The origin is (XLeft, YBottom), and width and height come from Distanza_Single between the
      ''' matching edges.
      ''' </summary>
      Public Overrides Function Rectangle() As System.Drawing.RectangleF

         Dim v_xLeft As Single = XLeft
         Dim v_yBottom As Single = YBottom
         Dim width As Single = Distanza_Single(XRight, 0, XLeft, 0)
         Dim height As Single = Distanza_Single(0, YBottom, 0, YTop)
         Dim r As New RectangleF(v_xLeft, v_yBottom, width, height)
         Return r

      End Function
      Public Overrides Sub Draw()
         ' Font.Size is taken in drawing units and converted to pixels along the y axis. Example:
         ' 2.5 units at 8 px per unit gives 20 px.
         Dim newsize As Single = System.Math.Abs(BaseYToPix(Font.Size) - BaseYToPix(0))
         Dim printFont As System.Drawing.Font
         Dim fontSize As Single
         If CAD.PrintPreview Then
            ' Print preview further scales the size by Eye / PrinterScaleUser.
            fontSize = newsize * CAD.Eye / (CAD.PrinterScaleUser)
            ' Sizes under 1 px or over 500 px skip drawing entirely, border included.
            If fontSize < 1 OrElse fontSize > 500 Then Exit Sub
            ' The Pixel unit keeps the size independent of the target Graphics DPI.
            printFont = New System.Drawing.Font(Me.Font.Name, fontSize, Me.Font.Style, System.Drawing.GraphicsUnit.Pixel)
         Else
            fontSize = newsize
            If fontSize < 1 OrElse fontSize > 500 Then Exit Sub
            printFont = New System.Drawing.Font(Me.Font.Name, fontSize, Me.Font.Style, System.Drawing.GraphicsUnit.Pixel)
         End If
         Dim TextBrush As New SolidBrush(TextColor)

         Dim gr As Graphics

         If CAD.PrintPreview Then
            gr = CAD.PrintGr
         Else
            gr = Graphics.FromImage(CAD.BMP)
            gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
         End If
         Dim state As System.Drawing.Drawing2D.GraphicsState
         ' ResetTransform and Restore below return the Graphics to this state before the border is
         ' drawn.
         state = gr.Save

         Dim r As RectangleF
         ' The pixel top edge comes from YTop when not inverted and from YBottom when inverted.
         If PubFun.IsInverted = False Then
            r = New RectangleF(CAD.xToPix(XLeft), CAD.yToPix(YTop), Distanza_Single(CAD.xToPix(XRight), 0, CAD.xToPix(XLeft), 0), Distanza_Single(0, CAD.yToPix(YBottom), 0, CAD.yToPix(YTop)))
         Else
            r = New RectangleF(CAD.xToPix(XLeft), CAD.yToPix(YBottom), Distanza_Single(CAD.xToPix(XRight), 0, CAD.xToPix(XLeft), 0), Distanza_Single(0, CAD.yToPix(YTop), 0, CAD.yToPix(YBottom)))
         End If
         Dim stringFormat As System.Drawing.StringFormat = New System.Drawing.StringFormat
         Select Case Me.Justification
            Case 1
               stringFormat.Alignment = System.Drawing.StringAlignment.Center
            Case 2
               stringFormat.Alignment = System.Drawing.StringAlignment.Far
            Case Else
               stringFormat.Alignment = System.Drawing.StringAlignment.Near

         End Select
         Select Case VAlign
            Case 1
               stringFormat.LineAlignment = System.Drawing.StringAlignment.Center
            Case 2
               stringFormat.LineAlignment = System.Drawing.StringAlignment.Far
            Case Else
               stringFormat.LineAlignment = System.Drawing.StringAlignment.Near
         End Select

         ' Text wraps within r according to stringFormat.
         gr.DrawString(Me.Text, printFont, TextBrush, r, stringFormat)
         gr.ResetTransform()
         gr.Restore(state)
         ' The border follows Rectangle(), the same box used for the text, and is drawn after the
         ' state is restored.
         If Me.showBorder Then Me.DrawPerimeter(gr, False)
         If CAD.DebugOn Then DrawPerimeter(gr, True)
         printFont.Dispose()
         TextBrush.Dispose()
         stringFormat.Dispose()
         If CAD.PrintPreview = False Then gr.Dispose()


      End Sub
      ''' <summary>
      ''' deb = True draws a translucent red dashed debug outline. Otherwise a solid black pen of
      ''' BorderWidth is used.
      ''' </summary>
      Public Sub DrawPerimeter(ByVal gr As Graphics, ByVal deb As Boolean)
         _rectangle = Rectangle()
         Dim a As New PointF(CAD.xToPix(_rectangle.X), CAD.yToPix(_rectangle.Y))
         Dim b As New PointF(CAD.xToPix(_rectangle.X + _rectangle.Width), CAD.yToPix(_rectangle.Y))
         Dim c As New PointF(CAD.xToPix(_rectangle.X + _rectangle.Width), CAD.yToPix(_rectangle.Y + _rectangle.Height))
         Dim d As New PointF(CAD.xToPix(_rectangle.X), CAD.yToPix(_rectangle.Y + _rectangle.Height))
         Dim p As Pen
         If deb Then
            p = New Pen(System.Drawing.Color.FromArgb(100, 255, 0, 0), 3)
            p.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
         Else
            p = New Pen(System.Drawing.Color.Black)
            p.Width = BorderWidth
         End If
         gr.DrawLine(p, a, b)
         gr.DrawLine(p, b, c)
         gr.DrawLine(p, c, d)
         gr.DrawLine(p, d, a)
         p.Dispose()
      End Sub
      Protected Overrides Function IsFilled() As Boolean
         Return False
      End Function

#End Region


      Public Overrides ReadOnly Property Vertex As GCadPoint()
         Get
            Dim vv(3) As GCadPoint
            ' Corner order is (XLeft,YBottom), (XRight,YBottom), (XRight,YTop), (XLeft,YTop).
            ' PerimeterPoits returns this same array.
            vv(0) = New GCadPoint() With {.x = XLeft, .y = YBottom}
            vv(1) = New GCadPoint() With {.x = XRight, .y = YBottom}
            vv(2) = New GCadPoint() With {.x = XRight, .y = YTop}
            vv(3) = New GCadPoint() With {.x = XLeft, .y = YTop}
            Return vv
         End Get
      End Property

      Public Overrides ReadOnly Property PerimeterPoits() As GCadPoint()
         Get
            Return Me.Vertex
         End Get
      End Property

      Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
         Dim gt As GripResult

         Return gt
      End Function

      Public Overrides Function Clone() As Object

         Dim p As New GCadPrintToRect
         p.XLeft = XLeft
         p.YTop = YTop
         p.XRight = XRight
         p.YBottom = YBottom
         ' The Font is cloned so each object owns a Font it can dispose on its own.
         p.Font = DirectCast(Font.Clone, Font)
         p.Text = Text
         p.TextColor = TextColor
         p.Justification = Justification
         p.VAlign = VAlign
         p.showBorder = showBorder
         p.BorderWidth = BorderWidth
         p.Visible = Visible
         Return p

      End Function

      ''' <summary>
      ''' Exports position, text, height, layer and colour only. Alignment and border are not
      ''' written.
      ''' </summary>
      Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)

         Dim textStyle As Long
         ' With ColorByLayer the colour argument is 0. Otherwise TextColor is converted by
         ' RGBToAcad.
         If Me.ColorByLayer Then textStyle = 0 Else textStyle = ClassDXF2.RGBToAcad(Me.TextColor)
         If PubFun.IsInverted = False Then
            ' Only vbCrLf pairs become spaces, so a lone CR or LF passes through unchanged.
            DXFTarget.WriteText(Me.XLeft, Me.YTop, Text.Replace(vbCrLf, " "), Font.Size, Me.LayerName, textStyle, Nothing)
         Else
            ' The y value works out to -YBottom. Example: YTop 10 and YBottom 30 give -10 - 20 =
            ' -30.
            DXFTarget.WriteText(Me.XLeft, (-Me.YTop - (Me.YBottom - Me.YTop)), Text.Replace(vbCrLf, " "), Font.Size, Me.LayerName, textStyle, Nothing)
         End If


      End Sub

   End Class
End Namespace
