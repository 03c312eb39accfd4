' Represents one line of text placed at InsertPoint with a height, angle, colour and font, drawn
' either with GDI+ DrawString or, when VectorialFont is set, as line strokes from a vertex font
' table. Measuring and drawing share GetGraphics and GetDrawingFont: the first returns the print
' graphics in preview or a new Graphics on the CAD bitmap, the second turns Height into a pixel
' font or returns Nothing when the size is out of range. Rectangle measures the string and
' converts the pixel box back to world units, and Vertex, IsInside and the debug outline all
' derive from it. The Angle setter caches its sine and cosine for Rectangle and Draw, and
' PubFun.IsInverted switches the Y direction throughout.
Namespace DormeToCad.Objects
    <Serializable> Public Class GCadText : Inherits GCadObjBase
        Public Enum HEnumAlign
            Left = 0
            Center = 1
            Right = 2
        End Enum
        Public Enum VEnumAlign
            Top = 0
            Middle = 1
            Bottom = 2
        End Enum
        Public Property InsertPoint As GCadPoint
        ''' <summary>
        ''' Last measured string size in pixels, overwritten on each Rectangle or Draw call.
        ''' </summary>
        Private sizePix As SizeF
        Private sizeUser As SizeF
        ''' <summary>
        ''' World units, or pixels when IsPixelFixed is true; GetDrawingFont does the conversion.
        ''' </summary>
        Public Property Height As Single = 1
        ''' <summary>
        ''' Degrees; set it through Angle so the cached Coseno and Seno stay in step.
        ''' </summary>
        Private _angle As Single = 0
        Public Property Color As Color = Color.Black
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property VectorialFont As Boolean
        Public Property IsPixelFixed As Boolean

        ''' <summary>
        ''' Copied by Clone; nothing else in this class reads it.
        ''' </summary>
        Public Property DXFRectangle As System.Drawing.RectangleF

        Public Sub New()
            MyBase.New(ClassEnum.EnumObjectType.EText)
            InsertPoint = New GCadPoint

            CAD = PubFun.dcTemp

            ' Font falls back to the context default and then to Arial 12 regular, so later code
            ' can read Font.Name and Font.Style without a null check.
            If CAD IsNot Nothing Then
                Font = CAD.FontDefault
            End If

            If Font Is Nothing Then
                Font = New Font("Arial", 12, FontStyle.Regular)
            End If

        End Sub

        Private Sub SetSize(ByVal Gr As Graphics)
        End Sub

        ''' <summary>
        ''' Coseno dell'angolo
        ''' </summary>
        Dim Coseno As Single
        ''' <summary>
        ''' Seno dell'angolo
        ''' </summary>
        Dim Seno As Single

        Public Overrides Function Rectangle() As System.Drawing.RectangleF

            '¦      PUNTI SU CUI SI BASA LA FORMULA
            '¦      
            '¦      ----A----
            '¦      ³        ³
            '¦      C   X    D
            '¦      ³        ³
            '¦      ----B----
            '
            Dim Xc As Single
            Dim Yc As Single

            ' Work in pixel space, with the insertion point in pixels as the rotation centre.
            Xc = InsertPoint.xPix
            Yc = InsertPoint.yPix

            Dim Gr As Graphics = GetGraphics()

            Dim Fnt As Font = GetDrawingFont(Gr)

            Dim Htp As Single
            Dim Wtp As Single

            ' No usable font means the size is out of range: a zero-size box at the world
            ' insertion point is returned after releasing the Graphics, unless it is the shared
            ' print one.
            If Fnt Is Nothing Then

                If Not CAD.PrintPreview Then
                    Gr.Dispose()
                End If
                Return New RectangleF With {.X = InsertPoint.x, .Y = InsertPoint.y, .Width = 0, .Height = 0}

            Else

                sizePix = Gr.MeasureString(Text, Fnt)

                Htp = sizePix.Height
                Wtp = sizePix.Width

                Fnt.Dispose()
                If Not CAD.PrintPreview Then Gr.Dispose()

            End If


            Dim xA = 0.0F
            Dim xD = 0.0F

            Dim yA = 0.0F
            Dim yD = 0.0F

            ' For a rotated text, the extremes below start at the centre and only widen.
            Dim rid = 0.0F

            ' Gestione rotazione
            If Angle <> 0 Then

                ' Inizializzazione della formula
                xA = Xc : yA = Yc
                xD = Xc : yD = Yc


                '¦      PUNTI SU CUI SI BASA LA FORMULA
                '¦      
                '¦      ----A----
                '¦      ³        ³
                '¦      C   X    D
                '¦      ³        ³
                '¦      ----B----
                '

                Dim rx() As Single = New Single() {0, Wtp}
                Dim ry() As Single = New Single() {0, Htp}

                ' The four corners (0,0), (0,H), (W,0), (W,H) of the unrotated box are rotated
                ' about the insertion point; y runs over widths and x over heights, so y is the
                ' horizontal offset. Example: W=100, H=20, angle 90 gives cosine about 0 and sine
                ' 1, so the X values are Xc and Xc-20, giving xA=Xc-20 and xD=Xc.
                For Each y As Single In rx
                    For Each x As Single In ry

                        ' xk = Xc + Xp.Cos(a) - Yp.Sin(a)
                        ' yk = Yc + Xp.Sin(a) + Yp.Cos(a)

                        rid = Xc + y * Coseno - x * Seno

                        If rid < xA Then
                            xA = rid
                        ElseIf rid > xD Then
                            xD = rid
                        End If


                        ' Ricorda che lo sniffo e' invertito nel sist Y
                        If Not PubFun.IsInverted Then
                            ' Non-inverted, the rotated offsets are subtracted from Yc; in the
                            ' example Y values are Yc and Yc-100, giving yA=Yc-100 and yD=Yc.
                            rid = Yc - y * Seno - x * Coseno
                        Else
                            rid = Yc + y * Seno + x * Coseno
                        End If


                        If rid < yA Then
                            yA = rid
                        ElseIf rid > yD Then
                            yD = rid
                        End If

                    Next
                Next


                'Inversione
                Dim PtX As Single = CAD.xPixToPt(xA)
                Dim PtY As Single = CAD.yPixToPt(yA)

                ' Sizes are the world length of each pixel span, taken as the difference from the
                ' converted origin so any offset in xPixToPt or yPixToPt cancels. Non-inverted, yA
                ' is the top edge on screen, so PtH is subtracted from PtY to start the rectangle
                ' at the other edge.
                If Not PubFun.IsInverted Then
                    Dim PtH As Single = Math.Abs(CAD.yPixToPt(MathModule.Distanza_Single(0, yA, 0, yD)) - CAD.yPixToPt(0))
                    Return New RectangleF With {.X = PtX, .Y = PtY - PtH, .Width = Math.Abs(CAD.xPixToPt(MathModule.Distanza_Single(xA, 0, xD, 0)) - CAD.xPixToPt(0)), .Height = PtH}
                Else
                    Return New RectangleF With {.X = PtX, .Y = PtY, .Width = Math.Abs(CAD.xPixToPt(MathModule.Distanza_Single(xA, 0, xD, 0)) - CAD.xPixToPt(0)), .Height = Math.Abs(CAD.yPixToPt(MathModule.Distanza_Single(0, yA, 0, yD)) - CAD.yPixToPt(0))}
                End If

            Else

                ' Unrotated, both branches give the same box: it starts at the world insertion
                ' point and sizes the measured pixel width and height in world units.
                If Not PubFun.IsInverted Then


                    Return New RectangleF With {.X = InsertPoint.x, .Y = InsertPoint.y, .Width = Math.Abs(CAD.xPixToPt(Wtp) - CAD.xPixToPt(0)), .Height = Math.Abs(CAD.yPixToPt(Htp) - CAD.yPixToPt(0))}
                Else
                    Return New RectangleF With {.X = InsertPoint.x, .Y = InsertPoint.y, .Width = Math.Abs(CAD.xPixToPt(Wtp) - CAD.xPixToPt(0)), .Height = Math.Abs(CAD.yPixToPt(Htp) - CAD.yPixToPt(0))}
                End If

            End If

        End Function


        Public Overrides Sub Draw()

            ' Any runtime error in this method moves to the next statement instead of reaching the
            ' caller.
            On Error Resume Next


            Dim Gr As Graphics = GetGraphics()

            Gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode

            Dim Fnt As Drawing.Font = GetDrawingFont(Gr)

            If Fnt Is Nothing Then

                If Not CAD.PrintPreview Then
                    Gr.Dispose()
                End If

            Else

                sizePix = Gr.MeasureString(Text, Fnt)

                Dim Htp As Single = sizePix.Height
                Dim Wtp As Single = sizePix.Width

                Dim Xc As Single = InsertPoint.xPix
                Dim Yc As Single = InsertPoint.yPix


                ' NB:	Vector font e' un test: disegna carattere per carattere
                If VectorialFont Then

                    Dim SingleChar As String

                    ' Each character is stroked separately and offset by 120 font units per
                    ' position; SetLetter scales that offset with the rest. At size 12 the second
                    ' character shifts by 120/230*12, about 6.3 pixels.
                    For i As Integer = 1 To Len(Text)

                        SingleChar = Mid(Text, i, 1)


                        Dim dx As Single = (i - 1) * 120
                        Dim dy As Single = 0

                        SetLetter(Gr, SingleChar, Xc, Yc, dx, dy, Font.Size, Angle)

                    Next

                    Fnt.Dispose()
                    If Not CAD.PrintPreview Then Gr.Dispose()


                Else

                    Dim Brs As New SolidBrush(Color)
                    ' Rotation moves the origin to the insertion point and rotates the graphics;
                    ' the saved state is restored so later drawing on a shared print Graphics is
                    ' unaffected.
                    If Angle <> 0 Then

                        'e' necessaria la rotazione del foglio
                        Dim a1 As Drawing2D.GraphicsState = Gr.Save()

                        Gr.TranslateTransform(Xc, Yc)

                        ' Non-inverted, the text turns by -Angle and is drawn at -Htp so the
                        ' bottom of its box sits on the insertion point; inverted, it turns by
                        ' +Angle and is drawn downward from it.
                        If Not PubFun.IsInverted Then
                            Gr.RotateTransform(-Angle)

                            Gr.DrawString(Text, Fnt, Brs, 0, -Htp)
                        Else
                            Gr.RotateTransform(Angle)

                            Gr.DrawString(Text, Fnt, Brs, 0, 0)
                        End If


                        Gr.ResetTransform()
                        Gr.Restore(a1)

                        Dim rid = 0.0F

                        Dim xmin As Single = Xc
                        Dim ymin As Single = Yc
                        Dim xmax As Single = Xc
                        Dim ymax As Single = Yc

                        Dim rx() As Single = {0, Wtp}
                        Dim ry() As Single = {0, Htp}

                        For Each y As Single In rx
                            For Each x As Single In ry

                                ' xk = Xc + Xp.Cos(a) - Yp.Sin(a)
                                ' yk = Yc + Xp.Sin(a) + Yp.Cos(a)

                                rid = Xc + y * Coseno - x * Seno

                                If rid < xmin Then
                                    xmin = rid
                                ElseIf rid > xmax Then
                                    xmax = rid
                                End If


                                ' Ricorda che qua lo sniffer e' invertito nel sistema Y

                                If Not PubFun.IsInverted Then
                                    rid = Yc - y * Seno - x * Coseno
                                Else
                                    rid = Yc + y * Seno + x * Coseno
                                End If


                                If rid < ymin Then
                                    ymin = rid
                                ElseIf rid > ymax Then
                                    ymax = rid
                                End If

                            Next
                        Next


                    Else

                        'Angle = 0

                        If Not PubFun.IsInverted Then
                            ' The same rule applies unrotated: non-inverted text is drawn Htp
                            ' higher so its box ends at the insertion point.
                            Gr.DrawString(Text, Fnt, Brs, Xc, Yc - Htp)
                        Else
                            Gr.DrawString(Text, Fnt, Brs, Xc, Yc)
                        End If

                    End If

                    ' Debug mode outlines the world bounding box around the text.
                    If CAD.DebugOn Then
                        DrawPerimeter(Gr)
                    End If

                    Fnt.Dispose()
                    Brs.Dispose()

                    If Not CAD.PrintPreview Then Gr.Dispose()


                End If

            End If


        End Sub

        ''' <summary>
        ''' The caller owns the result only outside print preview; both callers here dispose it
        ''' under that same condition.
        ''' </summary>
        Private Function GetGraphics() As Graphics

            If CAD.PrintPreview Then
                Return CAD.PrintGr
            Else
                Dim Gr As Graphics = Graphics.FromImage(CAD.BMP)
                Gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
                Return Gr
            End If

        End Function

        ''' <summary>
        ''' Returns a new pixel-unit font that callers dispose. In print preview the size is scaled
        ''' by CAD.Eye / CAD.PrinterScaleUser and Nothing is returned when the result is zero or
        ''' negative. On screen Nothing is returned below 1 or above 500 pixels, or for NaN.
        ''' Example: a height mapping to 0.5 pixels returns Nothing, so the text is skipped.
        ''' </summary>
        Private Function GetDrawingFont(Gr As Graphics) As Font

            Dim DispHeight As Single

            'otherwise pixel fixed, font size is independent from the zoom
            If Not IsPixelFixed Then
                DispHeight = Math.Abs(BaseYToPix(Height) - BaseYToPix(0))
            Else
                DispHeight = Height
            End If

            If CAD.PrintPreview Then

                Dim rid As Single = DispHeight * CAD.Eye / CAD.PrinterScaleUser

                If rid <= 0 Then
                    Return Nothing
                Else
                    Return New Font(Font.Name, CSng(rid), Font.Style, Drawing.GraphicsUnit.Pixel)
                End If

            Else

                'espresso in pixel

                Dim rid As Single = DispHeight

                If rid < 1 OrElse rid > 500 OrElse Single.IsNaN(rid) Then
                    Return Nothing
                Else
                    Return New Font(Font.Name, rid, Font.Style, Drawing.GraphicsUnit.Pixel)
                End If

            End If

        End Function

        ''' <summary>
        ''' Vertices come in pairs: an odd vertex stores the pen start and the even one draws a line
        ''' to it. Each vertex has xc added to x, then x is divided by 230 and y by 200, both are
        ''' multiplied by Size, rotated about the origin by Angolo, and finally shifted by (Sx, Sy).
        ''' Example: vertex (230, 200) with xc 0, Size 12 and no angle lands at (Sx+12, Sy+12).
        ''' </summary>
        Private Sub SetLetter(ByVal Gr As Graphics, ByRef c As String, ByRef Sx As Integer, ByRef Sy As Integer, ByRef xc As Integer, ByRef yc As Integer, ByRef Size As Single, ByRef Angolo As Single)

            Dim PathFont As Integer
            Dim Carattere As Short

            Dim LastPoint As Short
            Dim Vert As Short
            Dim x As Single
            Dim y As Single

            Dim rx As Single
            Dim ry As Single

            Dim SI As Single
            Dim CO As Single
            Dim xr As Single
            Dim yr As Single

            Const RapLarg As Single = 230
            Const RapAlt As Single = 200

            Carattere = Asc(c)

            LastPoint = Geometry.Fonter.VertexCount(Carattere)

            ' A character with no vertices draws nothing.
            If LastPoint < 1 Then Exit Sub

            Dim P As GCadTextAsVector.FontCoord

            Using map = New Pen(Color)

                For Vert = 1 To LastPoint

                    P = Geometry.Fonter.GetVert(Carattere, Vert)

                    x = P.x
                    y = P.y

                    x = (xc + x) / RapLarg
                    y = y / RapAlt

                    x *= Size
                    y *= Size

                    'NB: roto attorno allo zero
                    If Angolo <> 0 Then

                        SI = CSng(Math.Sin(Rad(Angolo)))
                        CO = CSng(Math.Cos(Rad(Angolo)))

                        xr = (CO * x - SI * y)
                        yr = (SI * x + CO * y)

                        x = xr
                        y = yr

                    End If

                    x = Sx + x
                    y = Sy + y

                    ' a ogni spazio 'penna su'
                    If Vert Mod 2 <> 0 Then
                        rx = x
                        ry = y
                    Else
                        Dim pt1 As New PointF(rx, ry)
                        Dim pt2 As New PointF(x, y)
                        Gr.DrawLine(map, pt1, pt2)
                    End If

                Next

            End Using

        End Sub


        ''' <summary>
        ''' Converts the world Rectangle back to pixels and draws its four sides in semi-transparent
        ''' red. The pen is 3 pixels on screen; in print preview its width is 3 divided by the
        ''' device DPI and multiplied by PrinterScaleUser.
        ''' </summary>
        Public Sub DrawPerimeter(gr As Graphics)
            Dim Perimetro As RectangleF = Rectangle()
            Dim A, B, C, D As PointF
            A = New PointF With {.X = CAD.xToPix(Perimetro.X), .Y = CAD.yToPix(Perimetro.Y)}
            B = New PointF With {.X = CAD.xToPix(Perimetro.X + Perimetro.Width), .Y = CAD.yToPix(Perimetro.Y)}
            C = New PointF With {.X = CAD.xToPix(Perimetro.X + Perimetro.Width), .Y = CAD.yToPix(Perimetro.Y + Perimetro.Height)}
            D = New PointF With {.X = CAD.xToPix(Perimetro.X), .Y = CAD.yToPix(Perimetro.Y + Perimetro.Height)}

            Dim p As Pen
            If CAD.PrintPreview Then
                p = New Pen(Color.FromArgb(100, 255, 0, 0), 3 / gr.DpiX * CAD.PrinterScaleUser)
            Else
                p = New Pen(Color.FromArgb(100, 255, 0, 0), 3)
            End If

            gr.DrawLine(p, A, B)
            gr.DrawLine(p, B, C)
            gr.DrawLine(p, C, D)
            gr.DrawLine(p, D, A)
            p.Dispose()
        End Sub

        ''' <summary>
        ''' Tests against the axis-aligned bounding box, so for rotated text, points inside the box
        ''' but away from the glyphs also count as inside.
        ''' </summary>
        Public Overrides Function IsInside(x As Single, y As Single) As Boolean
            Return Rectangle().Contains(New PointF(x, y))
        End Function

        Protected Overrides Function IsFilled() As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Each read measures the text again through Rectangle; the corners start at (X, Y) and go
        ''' through X+Width before returning.
        ''' </summary>
        Public Overrides ReadOnly Property Vertex As GCadPoint()
            Get
                Dim Perimetro As RectangleF = Rectangle()
                Dim r(3) As GCadPoint
                r(0) = New GCadPoint With {.x = Perimetro.X, .y = Perimetro.Y}
                r(1) = New GCadPoint With {.x = Perimetro.X + Perimetro.Width, .y = Perimetro.Y}
                r(2) = New GCadPoint With {.x = Perimetro.X + Perimetro.Width, .y = Perimetro.Y + Rectangle.Height}
                r(3) = New GCadPoint With {.x = Perimetro.X, .y = Perimetro.Y + Rectangle.Height}
                Return r
            End Get
        End Property

        Public Overrides ReadOnly Property PerimeterPoits As GCadPoint()
            Get
                Dim Arr(4) As GCadPoint
                For i As Int32 = 0 To 4
                    Arr(i) = New GCadPoint
                Next
                Return Arr
            End Get
        End Property

        ''' <summary>
        ''' The setter converts the degrees with Rad once and caches the cosine and sine. Example:
        ''' 90 stores a cosine of about 0 and a sine of 1.
        ''' </summary>
        Public Property Angle As Single
            Get
                Return _angle
            End Get
            Set(ByVal value As Single)
                _angle = value
                Dim a = Rad(value)
                Coseno = CSng(Math.Cos(a))
                Seno = CSng(Math.Sin(a))
            End Set
        End Property


        Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
            Dim AcadColor As Long = 0

            ' Writes colour 0 when the colour comes from the layer; otherwise the RGB colour is
            ' converted to a colour index.
            If ColorByLayer Then
                AcadColor = 0
            Else
                AcadColor = ClassDXF2.RGBToAcad(Color)
            End If

            ' Inverted, Y is negated and moved down by Height and the angle is negated, so the
            ' written text matches the flipped Y axis.
            If Not PubFun.IsInverted Then
                DXFTarget.WriteText(InsertPoint.x, InsertPoint.y, Text, Height, Angle, LayerName, AcadColor)

            Else
                DXFTarget.WriteText(InsertPoint.x, -InsertPoint.y - Height, Text, Height, -Angle, LayerName, AcadColor)
            End If


        End Sub

        Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult


        End Function


        ''' <summary>
        ''' Angle goes through its setter so the cached sine and cosine are rebuilt; InsertPoint and
        ''' Font are cloned rather than shared. CAD comes from PubFun.dcTemp in the constructor, not
        ''' from this object.
        ''' </summary>
        Public Overrides Function Clone() As Object
            Dim Nv As New GCadText
            Nv.InsertPoint = CType(InsertPoint.Clone, GCadPoint)
            Nv.Height = Height
            Nv.Angle = Angle
            Nv.Color = Color
            Nv.Text = Text
            Nv.Font = CType(Font.Clone, Drawing.Font)
            Nv.VectorialFont = VectorialFont

            Nv.IsPixelFixed = Me.IsPixelFixed

            Nv.Name = Me.Name
            Nv.Tag = Me.Tag
            Nv.DXFRectangle = New System.Drawing.RectangleF(Me.DXFRectangle.Left, Me.DXFRectangle.Top, Me.DXFRectangle.Width, Me.DXFRectangle.Height)
            Nv.LayerName = Me.LayerName
            Nv.ColorByLayer = Me.ColorByLayer
            Nv.Visible = Me.Visible
            Nv.Label = Me.Label

            Return Nv
        End Function
    End Class

End Namespace
