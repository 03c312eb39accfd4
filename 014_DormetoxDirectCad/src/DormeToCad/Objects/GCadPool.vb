Imports Dormeto.xDirectCad.DormeToCad.Drawing

Namespace DormeToCad.Objects
   ''' <summary>
   ''' Canvas element that draws DIB inside the box X, Y, Width, Height in drawing units. Stretch
   ''' selects the layout, and nothing at all is drawn while DIB is Nothing.
   ''' </summary>
   <Serializable()>
   Public Class GCadPool
      Inherits GCadObjBase

#Region " Variables "

      ''' <summary>
      ''' Returns or sets the DIB (device-independent bitmap) .
      ''' </summary>
      Public Property DIB As Image
      ''' <summary>
      ''' Returns or sets the pathname for an image; BMP, JPEG, WMF, or ICO files.
      ''' </summary>
      Public Property File As String
      ''' <summary>
      ''' Returns or sets the image height.
      ''' </summary>
      Public Property Height As Single
      ''' <summary>
      ''' Returns or sets the image width.
      ''' </summary>
      Public Property Width As Single
      ''' <summary>
      ''' Returns or sets the x coordinate of the image.
      ''' </summary>
      Public Property X As Single
      ''' <summary>
      ''' Returns or sets the y coordinate of the image.
      ''' </summary>
      Public Property Y As Single
      ''' <summary>
      ''' Returns or sets the mask color for a bitmap.
      ''' </summary>
      Public Property MaskColor As System.Drawing.Color
      ''' <summary>
      ''' Returns or sets the background color setting.
      ''' </summary>
      Public Property BackColor As System.Drawing.Color
      ''' <summary>
      ''' Returns or sets the foreground color used to display text and graphics in an image.
      ''' </summary>
      Public Property ForeColor As System.Drawing.Color
      ''' <summary>
      ''' Returns or sets whether an image can be stretched.
      ''' </summary>
      Public Property Stretch As Integer
      ''' <summary>
      ''' Like stretch setting but image is y-centered.
      ''' </summary>
      Public Property yCentered As Boolean
      ''' <summary>
      ''' Internal variable
      ''' </summary>
      Dim tmp1 As Single
      ''' <summary>
      ''' Internal variable
      ''' </summary>
      Dim tmp2 As Single
      ''' <summary>
      ''' Internal variable
      ''' </summary>
      Dim tmp3 As Single
      ''' <summary>
      ''' Internal variable
      ''' </summary>
      Dim i, j As Single
      ''' <summary>
      ''' Internal variable
      ''' </summary>
      Dim r1, r2 As RectangleF
      ''' <summary>
      ''' Overall bounding rectangle of object.
      ''' </summary>
      Dim _rectangle As System.Drawing.RectangleF
      Dim a, b, c, d As PointF
      ''' <summary>
      ''' Sets or gets the alpha level of DIB transparency (0 to 100).
      ''' </summary>
      Dim _alphaPercent As Single = 100
      ''' <summary>
      ''' Sets or gets the alpha level of DIB transparency (0 to 100).
      ''' </summary>
      Public Property AlphaPercent As Single
         Get
            Return _alphaPercent
         End Get
         Set(value As Single)
            ' Values are clamped rather than rejected, so 150 is stored as 100 and -5 as 0.
            ' SetImageOpacity depends on this to get an alpha factor between 0 and 1.
            If value < 0 Then value = 0
            If value > 100 Then value = 100
            _alphaPercent = value
         End Set
      End Property
#End Region

#Region " Public Procedures "
      Public Sub New()
         MyBase.New(ClassEnum.EnumObjectType.EPool)
         CAD = PubFun.dcTemp
         ' This goes through the clamping setter, not straight into the field.
         AlphaPercent = 100
      End Sub
      Public Overrides Sub Draw()
         If DIB Is Nothing Then Exit Sub
         ' xp and yp are the pixel position of X, Y.
         Dim xp As Single = CAD.xToPix(X)
         Dim yp As Single = CAD.yToPix(Y)
         ' w and h are pixel lengths, measured as the mapped distance from 0 to the absolute size.
         ' A negative Width or Height still gives a positive box, and the outer Abs covers an axis
         ' that maps downward.
         Dim w As Single = Math.Abs(CAD.xToPix(Math.Abs(Width)) - CAD.xToPix(0.0))
         Dim h As Single = Math.Abs(CAD.yToPix(Math.Abs(Height)) - CAD.yToPix(0.0))
         Dim g As Graphics
         ' In print preview the shared printer Graphics is borrowed and must stay open. Otherwise
         ' a Graphics is created over CAD.BMP, and it is disposed at the end of this method.
         If CAD.PrintPreview Then
            g = CAD.PrintGr
         Else
            g = Graphics.FromImage(CAD.BMP)
            g.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
         End If

         ' An unset BackColor is the default Color, so both an unset colour and Transparent skip
         ' the fill.
         If BackColor <> Nothing AndAlso BackColor <> System.Drawing.Color.Transparent Then
            Using sb As New SolidBrush(BackColor)
               ' When not inverted, the box runs upward from yp, so its top is yp - h. When
               ' inverted, it runs downward from yp. Every mode below uses the same rule.
               If PubFun.IsInverted = False Then
                  g.FillRectangle(sb, xp, yp - h, w, h)
               Else
                  g.FillRectangle(sb, xp, yp, w, h)
               End If
            End Using
         End If

         ' Mode 5 draws only the background. Any value that is not listed, 0 included, draws the
         ' image at native size.
         Select Case Stretch
            Case 1 'stretch keep aspect ratio
               StKeep(xp, yp, w, h, g)
            Case 2 'stretch keep aspect ratio no magnify
               StrKeepNoMagnify(xp, yp, w, h, g)
            Case 3 ' Tile
               Tile(xp, yp, w, h, g)
            Case 4 ' stretch to box
               StrToBox(xp, yp, w, h, g)
            Case 5 ' Stretch to object frame
            Case 6 ' stretch keep aspect ratio no fill
               StKeepNoFill(xp, yp, w, h, g)

            Case Else ' no Stretch
               NoStretch(xp, yp, w, h, g)
         End Select

         If CAD.DebugOn Then drawPerimeter(g)

         If CAD.PrintPreview = False Then
            g.Dispose()
         End If

      End Sub
      ''' <summary>
      ''' Stretches the whole image into the box and ignores its aspect ratio.
      ''' </summary>
      Private Sub StrToBox(ByVal xp As Single, ByVal yp As Single, ByVal w As Single, ByVal h As Single, ByVal gr As Graphics)

         If PubFun.IsInverted = True Then
            If AlphaPercent <> 100 Then
               ' The opacity copy is disposed right after drawing. DIB itself is never altered.
               Using bmp As Image = SetImageOpacity(DIB, AlphaPercent) 'adjust image alpha channel before draw
                  gr.DrawImage(bmp, xp, yp, w, h)
               End Using
            Else 'alpha = 100, no changes
               gr.DrawImage(DIB, xp, yp, w, h)
            End If
         Else ' is not inverted
            If AlphaPercent <> 100 Then
               Using bmp As Image = SetImageOpacity(DIB, AlphaPercent) 'adjust image alpha channel before draw
                  gr.DrawImage(bmp, xp, yp - h, w, h)
               End Using
            Else 'alpha = 100, no changes
               gr.DrawImage(DIB, xp, (yp - h), w, h)
            End If
         End If
      End Sub
      ''' <summary>
      ''' Crops the source to the box aspect ratio, anchored at its top-left, and stretches the crop
      ''' to fill the box. Example: box 200x100 (tmp1 = 2) and image 300x300 (tmp2 = 1) give r1 =
      ''' 300x150, so the top half fills the box.
      ''' </summary>
      Private Sub StKeep(ByVal xp As Single, ByVal yp As Single, ByVal w As Single, ByVal h As Single, ByVal gr As Graphics)

         ' With h = 0 these Single divisions give Infinity or NaN rather than throwing.
         tmp1 = w / h
         tmp2 = CSng(DIB.Width / DIB.Height)

         If w >= h Then
            If DIB.Width >= DIB.Height Then
               If (tmp1 <= tmp2) Then
                  r1 = New RectangleF(0, 0, (DIB.Height * w / h), DIB.Height)
               Else
                  r1 = New RectangleF(0, 0, DIB.Width, (DIB.Width * h / w))
               End If
            Else 'original image Width <  Height
               r1 = New RectangleF(0, 0, DIB.Width, (DIB.Width * h / w))
            End If
         Else ' w < h
            If DIB.Width <= DIB.Height Then
               If (tmp1 >= tmp2) Then
                  r1 = New RectangleF(0, 0, DIB.Width, (DIB.Width * h / w))
               Else
                  r1 = New RectangleF(0, 0, (CSng(DIB.Height * w / h)), DIB.Height)
               End If
            Else 'original image Width  > Height
               r1 = New RectangleF(0, 0, (CSng(DIB.Height * w / h)), DIB.Height)
            End If
         End If
         If PubFun.IsInverted = True Then
            r2 = New RectangleF(xp, yp, w, h)
         Else
            r2 = New RectangleF(xp, (yp - h), w, h)
         End If
         If AlphaPercent <> 100 Then
            Using img As Image = SetImageOpacity(DIB, AlphaPercent) 'adjust image alpha channel before draw
               gr.DrawImage(img, r2, r1, GraphicsUnit.Pixel)
            End Using
         Else 'alpha = 100, no changes
            gr.DrawImage(DIB, r2, r1, GraphicsUnit.Pixel)
         End If
      End Sub
      ''' <summary>
      ''' Like StKeep, but r1 can extend past the image on one axis. The part outside the image
      ''' stays empty, and a translation centres what is drawn.
      ''' </summary>
      Private Sub StKeepNoFill(ByVal xp As Single, ByVal yp As Single, ByVal w As Single, ByVal h As Single, ByVal gr As Graphics)

         Dim isDwgAreaHigher As Boolean = h >= w
         Dim isImageHigher As Boolean = DIB.Height >= DIB.Width

         If isDwgAreaHigher Then
            If isImageHigher AndAlso w * DIB.Height >= h * DIB.Width Then
               r1 = New RectangleF(0, 0, (DIB.Height * w / h), DIB.Height)
            Else
               r1 = New RectangleF(0, 0, DIB.Width, (DIB.Width * h / w))
            End If
         Else
            If isImageHigher Then
               r1 = New RectangleF(0, 0, (DIB.Height * w / h), DIB.Height)
            ElseIf w * DIB.Height > h * DIB.Width Then
               r1 = New RectangleF(0, 0, (DIB.Height * w / h), DIB.Height)
            Else
               r1 = New RectangleF(0, 0, DIB.Width, (DIB.Width * h / w))
            End If
         End If

         If PubFun.IsInverted = True Then
            r2 = New RectangleF(xp, yp, w, h)
         Else
            r2 = New RectangleF(xp, (yp - h), w, h)
         End If

         ' Half the mismatch between the image and r1, converted from source pixels to screen
         ' pixels. Example: box 100x200 and image 100x300 give r1 = 150x300 and dX = 25 * 100 /
         ' 150 ≈ 16.7.
         Dim dX As Single = Math.Abs(DIB.Width - r1.Width) * 0.5F
         Dim dY As Single = Math.Abs(DIB.Height - r1.Height) * 0.5F
         dX = dX * r2.Width / r1.Width
         dY = dY * r2.Height / r1.Height

         Dim state As System.Drawing.Drawing2D.GraphicsState
         ' Save/Restore keeps the translation from affecting later drawing, which matters when the
         ' printer Graphics is shared.
         state = gr.Save

         gr.TranslateTransform(dX, dY)

         If AlphaPercent <> 100 Then
            Using img As Image = SetImageOpacity(DIB, AlphaPercent) 'adjust image alpha channel before draw
               gr.DrawImage(img, r2, r1, GraphicsUnit.Pixel)
            End Using
         Else 'alpha = 100, no changes
            gr.DrawImage(DIB, r2, r1, GraphicsUnit.Pixel)
         End If
         gr.Restore(state)

      End Sub

      ''' <summary>
      ''' Draws the whole image with its aspect ratio kept, sized to the box width or the box
      ''' height.
      ''' </summary>
      Private Sub StrKeepNoMagnify(ByVal xp As Single, ByVal yp As Single, ByVal w As Single, ByVal h As Single, ByVal gr As Graphics)

         tmp1 = w / h
         tmp2 = CSng(DIB.Width / DIB.Height)
         ' tmp3 is subtracted from yp to reach the top of the box. It is h when not inverted and 0
         ' when inverted.
         If PubFun.IsInverted = True Then
            tmp3 = 0.0
         Else
            tmp3 = h
         End If

         ' img is either a new opacity copy or DIB itself.
         Dim img As Image
         If AlphaPercent <> 100 Then
            img = SetImageOpacity(DIB, AlphaPercent) 'adjust image alpha channel before draw
         Else 'alpha = 100, no changes
            img = DIB
         End If

         If w >= h Then '"larghezza" maggiore di "altezza"
            If img.Width >= img.Height Then ' Più "Larga" che "Alta"
               If tmp1 <= tmp2 Then
                  ' yCentered moves the image down by half the unused height. Example: w = 200, h
                  ' = 100, image 400x100 gives a drawn size of 200x50 with its top at yp - 100 +
                  ' 50 - 25, leaving 25 px above and below.
                  If yCentered Then
                     gr.DrawImage(img, xp, (yp - tmp3 + (h) * 0.5F - w / img.Width * img.Height * 0.5F), w, w / img.Width * img.Height)
                  Else
                     gr.DrawImage(img, xp, (yp - tmp3), w, w / img.Width * img.Height)
                  End If
               Else
                  gr.DrawImage(img, xp, (yp - tmp3), h / img.Height * img.Width, h)
               End If
            Else 'original image Width < Height
               gr.DrawImage(img, xp, (yp - tmp3), h / img.Height * img.Width, h)
            End If
         Else 'w < h
            If img.Width >= img.Height Then
               If yCentered Then
                  gr.DrawImage(img, xp, (yp - tmp3 + (h) * 0.5F - w / img.Width * img.Height * 0.5F), w, w / img.Width * img.Height)
               Else
                  gr.DrawImage(img, xp, (yp - tmp3), w, w / img.Width * img.Height)
               End If
            Else ' original image Width < Height
               If tmp1 >= tmp2 Then
                  gr.DrawImage(img, xp, (yp - tmp3), h / img.Height * img.Width, h)
               Else
                  If yCentered Then
                     gr.DrawImage(img, xp, (yp - tmp3 + (h) * 0.5F - w / img.Width * img.Height * 0.5F), w, w / img.Width * img.Height)
                  Else
                     gr.DrawImage(img, xp, (yp - tmp3), w, w / img.Width * img.Height)
                  End If
               End If
            End If
         End If

         ' This condition must match the one that created img, otherwise DIB itself would be
         ' disposed.
         If AlphaPercent <> 100 Then img.Dispose() 'clear image only if alpha channel has been altered

      End Sub

      ''' <summary>
      ''' Fills the box with repeated copies of the image. The tiles are aligned to the brush
      ''' origin, not to xp, yp.
      ''' </summary>
      Private Sub Tile(ByVal xp As Single, ByVal yp As Single, ByVal w As Single, ByVal h As Single, ByVal gr As Graphics)
         Dim tb As TextureBrush
         Dim bmp As Bitmap

         If AlphaPercent <> 100 Then
            bmp = SetImageOpacity(DIB, AlphaPercent) 'adjust image alpha channel before draw
            tb = New TextureBrush(bmp)
         Else 'alpha = 100, no changes
            tb = New TextureBrush(DIB)
         End If

         If CAD.PrintPreview Then
            ' In print preview the tile is scaled by screen DPI / printer DPI * PrinterScaleUser.
            ' Example: 96 / 600 * 1 = 0.16.
            tb.ScaleTransform((CAD.ScreenDpiX() / gr.DpiX) * CAD.PrinterScaleUser, (CAD.ScreenDpiX() / gr.DpiX) * CAD.PrinterScaleUser)
         End If
         If PubFun.IsInverted = False Then yp = yp - h
         gr.FillRectangle(tb, xp, yp, w, h)

         tb.Dispose()
         ' bmp is assigned only when the alpha was changed, so the same condition guards its
         ' disposal.
         If AlphaPercent <> 100 Then bmp.Dispose() 'clear image only if alpha channel has been altered
      End Sub

      ''' <summary>
      ''' Draws at native pixel size. If the image exceeds the box on either side, it is cropped
      ''' from its top-left to Min(w, width) x Min(h, height). Example: box 100x50 and image 80x120
      ''' give 80x50.
      ''' </summary>
      Private Sub NoStretch(ByVal xp As Single, ByVal yp As Single, ByVal w As Single, ByVal h As Single, ByVal gr As Graphics)

         If PubFun.IsInverted = True Then
            tmp3 = 0.0
         Else
            tmp3 = h
         End If

         Dim img As Image = DIB
         If AlphaPercent <> 100 Then img = SetImageOpacity(DIB, AlphaPercent) 'adjust image alpha channel before draw

         If DIB.Width < w AndAlso DIB.Height < h Then
            If yCentered Then
               gr.DrawImage(img, xp, (yp - tmp3 + (h) * 0.5F - DIB.Height * 0.5F), CSng(DIB.Width), CSng(DIB.Height))
            Else
               gr.DrawImage(img, xp, (yp - tmp3), CSng(DIB.Width), CSng(DIB.Height))
            End If

         Else
            If yCentered Then
               r1 = New RectangleF(0, 0, Math.Min(w, DIB.Width), Math.Min(h, DIB.Height))
               r2 = New RectangleF(xp, (yp - tmp3 + (h) * 0.5F - Math.Min(h, DIB.Height) * 0.5F), Math.Min(w, DIB.Width), Math.Min(h, DIB.Height))
            Else
               r1 = New RectangleF(0, 0, Math.Min(w, DIB.Width), Math.Min(h, DIB.Height))
               r2 = New RectangleF(xp, (yp - tmp3), Math.Min(w, DIB.Width), Math.Min(h, DIB.Height))
            End If

            gr.DrawImage(img, r2, r1, GraphicsUnit.Pixel)
         End If

         If AlphaPercent <> 100 Then img.Dispose() 'clear image only if alpha channel has been altered
      End Sub
      ''' <summary>
      ''' Debug outline of Rectangle(), converted point by point to pixels and drawn as a
      ''' translucent dashed pen.
      ''' </summary>
      Private Sub drawPerimeter(ByVal gr As Graphics)
         _rectangle = Rectangle()
         a = New PointF(CAD.xToPix(_rectangle.X), CAD.yToPix(_rectangle.Y))
         b = New PointF(CAD.xToPix(_rectangle.X + _rectangle.Width), CAD.yToPix(_rectangle.Y))
         c = New PointF(CAD.xToPix(_rectangle.X + _rectangle.Width), CAD.yToPix(_rectangle.Y + _rectangle.Height))
         d = New PointF(CAD.xToPix(_rectangle.X), CAD.yToPix(_rectangle.Y + _rectangle.Height))
         Using p As New Pen(System.Drawing.Color.FromArgb(100, 50, 150, 0), 3)
            p.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            gr.DrawLine(p, a, b)
            gr.DrawLine(p, b, c)
            gr.DrawLine(p, c, d)
            gr.DrawLine(p, d, a)
         End Using
      End Sub

      'function to set transparency percentage
      Public Function SetImageOpacity(ByVal sourceImage As Image, ByVal opacityPercent As Single) As Bitmap
         ' Returns a new 32bpp ARGB copy that the caller must dispose. sourceImage is unchanged.
         Dim bmp As New Bitmap(sourceImage.Width, sourceImage.Height)
         Using graphicsBitmap As Graphics = Graphics.FromImage(bmp)
            Using imageAttribute As New System.Drawing.Imaging.ImageAttributes()
               Dim colorMatrix As New System.Drawing.Imaging.ColorMatrix()
               ' Starting from the identity matrix, Matrix33 scales only alpha. Example: 40
               ' multiplies every pixel's alpha by 0.4.
               colorMatrix.Matrix33 = opacityPercent / 100
               imageAttribute.SetColorMatrix(colorMatrix)
               graphicsBitmap.DrawImage(sourceImage, New Rectangle(Point.Empty, bmp.Size), 0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel, imageAttribute)
            End Using
         End Using
         Return bmp
      End Function
      ''' <summary>
      ''' Raw drawing-unit box. A negative Width or Height is returned as it stands, whereas Draw
      ''' uses absolute sizes.
      ''' </summary>
      Public Overrides Function Rectangle() As System.Drawing.RectangleF
         Dim r As New RectangleF(X, Y, Width, Height)
         Return r
      End Function
      Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
         Dim gt As GripResult

         Return gt
      End Function
      Protected Overrides Function IsFilled() As Boolean
         Return True
      End Function
      Public Overrides Function Clone() As Object

         Dim p As New GCadPool
         p.X = X
         p.Y = Y
         p.Width = Width
         p.Height = Height
         ' The clone gets its own image, so disposing one copy's DIB leaves the other intact.
         If DIB IsNot Nothing Then p.DIB = DIB.Clone
         p.File = File
         p.Stretch = Stretch
         p.BackColor = BackColor
         p.ForeColor = ForeColor
         p.MaskColor = MaskColor
         p.yCentered = yCentered
         p.AlphaPercent = AlphaPercent
         p.Visible = Visible
         Return p

      End Function
      Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
      End Sub
#End Region

      ''' <summary>
      ''' Always Nothing; callers that read Vertex must handle that.
      ''' </summary>
      Public Overrides ReadOnly Property Vertex As GCadPoint()
         Get
            Return Nothing
         End Get
      End Property


      ''' <summary>
      ''' Corners in the order (X,Y), (X,Y+Height), (X+Width,Y+Height), (X+Width,Y).
      ''' </summary>
      Public Overrides ReadOnly Property PerimeterPoits() As GCadPoint()
         Get
            Dim p(3) As GCadPoint
            p(0) = New GCadPoint(Me.X, Me.Y, 0)
            p(1) = New GCadPoint(Me.X, Me.Y + Me.Height, 0)
            p(2) = New GCadPoint(Me.X + Me.Width, Me.Y + Me.Height, 0)
            p(3) = New GCadPoint(Me.X + Me.Width, Me.Y, 0)
            Return p
         End Get
      End Property
   End Class
End Namespace
