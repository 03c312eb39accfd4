' Turns hatch pattern definitions into tiled TextureBrush objects, reading them either from a file
' path or from text. Each kept row holds at least five numbers: an angle in degrees, an origin x
' and y, a step along the angle and a step across it, then optional dash lengths where positive
' values draw and negative values leave gaps. GCadHatch parses the rows, derives a tile size from
' them, scales it, and draws each row as a family of parallel lines into a bitmap. The shared
' patternDB caches one GCadHatch per key and redraws it when the requested settings change, and
' the public functions rotate each returned brush by the angle.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Collections.Generic
Imports System.Linq
Imports Dormeto.xDirectCad.DormeToCad

Namespace DormeToCad
Public Class HatchPattern

    ''' <summary>
    ''' Holds one parsed pattern with its colors, scale factor and angle, and owns the tile bitmap
    ''' drawn from them; the constructor parses and draws at once, so it needs readable data.
    ''' </summary>
    Private Class GCadHatch

        Private _data As String
        Public ReadOnly Property Data As String
            Get
                Return _data
            End Get
        End Property
        Private _lineColor As Color
        Public ReadOnly Property LineColor As Color
            Get
                Return _lineColor
            End Get
        End Property
        Private _backColor As Color
        Public ReadOnly Property BackColor As Color
            Get
                Return _backColor
            End Get
        End Property
        Private _factor As Single
        Public ReadOnly Property Factor As Single
            Get
                Return _factor
            End Get
        End Property
        Private _angle As Single
        Public ReadOnly Property Angle As Single
            Get
                Return _angle
            End Get
        End Property
        Private _patternImg As Bitmap
        Public ReadOnly Property PatternImg As Bitmap
            Get
                Return _patternImg
            End Get
        End Property

        ''' <summary>
        ''' Scale from pattern units to tile units, chosen by Createbitmap so the larger raw side
        ''' maps to 5 before the factor is applied; DrawLineGroup multiplies every origin, step and
        ''' dash by it.
        ''' </summary>
        Private k32 As Single = 1
        ''' <summary>
        ''' Unscaled tile extent from CalculateSize, reused by Visibile to decide when a line family
        ''' leaves the area.
        ''' </summary>
        Private rawImgSize As SizeF
        ''' <summary>
        ''' Length, in scaled units, that each line or dash run covers in each direction;
        ''' Createbitmap sets it to max * 2 * k32, which comes to 10 whenever the raw size is not
        ''' zero.
        ''' </summary>
        Private unknownLength As Single
        ''' <summary>
        ''' Bounds both the dash repetitions per line and, through Visibile, the number of lines
        ''' drawn per family.
        ''' </summary>
        Private maxIter As Integer = 10

        Public Sub New(ByVal data As String, Optional ByVal angle As Single = 0.0F, Optional ByVal lineColor As System.Drawing.Color = Nothing,
                                       Optional ByVal backColor As System.Drawing.Color = Nothing, Optional ByVal factor As Single = 1.0F, Optional isContent As Boolean = False)
            ' Only a path must exist on disk; content mode accepts any text that is not Nothing.
            If data Is Nothing OrElse (Not isContent AndAlso Not IO.File.Exists(data)) Then
                Throw New ArgumentException(data + " not exists!")
            End If

            If factor <= 0 Then
                Throw New ArgumentException("Factor can't be less than or equal to 0")
            End If

            _data = data
            _angle = angle
            _factor = factor

            ' Nothing here compares equal to an empty Color, so leaving the argument out, or
            ' passing Color.Empty, selects black lines on a white background.
            If lineColor = Nothing Then
                _lineColor = System.Drawing.Color.Black
            Else
                _lineColor = lineColor
            End If

            If backColor = Nothing Then
                _backColor = System.Drawing.Color.White
            Else
                _backColor = backColor
            End If

            Me.isContent = isContent
            ' Parsing must come before Createbitmap, since both the size calculation and the
            ' drawing read fileRows.
            Readdata()
            Createbitmap()
        End Sub

        Private Sub Readdata()
            If isContent Then
                readContent()
            Else
                readFromFile()
            End If
        End Sub

        'Strip comments and empty rows not readed
        '*adfsdf yes comment, 
        ';yes comment
        Private Sub readFromFile()
            Using file As StreamReader = New StreamReader(Data)
                While file.Peek <> -1
                    Dim rowStr As String = file.ReadLine
                    ' Rows starting with '*' or ';' are skipped, and so are rows with fewer than
                    ' five comma-separated fields; the length test keeps an empty row from being
                    ' indexed.
                    If rowStr.Length > 0 AndAlso rowStr(0) <> "*" AndAlso rowStr(0) <> ";" Then
                        Dim splitted() As String = Split(rowStr, ",")
                        If splitted.Length >= 5 Then
                            Dim asFloat() As Single = New Single(splitted.Length - 1) {}
                            For i As Integer = 0 To splitted.Length - 1
                                ' Every field uses en-US. A field that fails to parse throws out of
                                ' the constructor, so the pattern is never cached.
                                asFloat(i) = Single.Parse(splitted(i), New Globalization.CultureInfo("en-US"))
                            Next
                            fileRows.Add(asFloat)
                        End If
                    End If
                End While
            End Using
        End Sub

        ''' <summary>
        ''' Same parsing rules as readFromFile, applied to the text itself instead of a file.
        ''' </summary>
        Private Sub readContent()
            Dim file As StringReader = New StringReader(Data)
            While file.Peek <> -1
                Dim rowStr As String = file.ReadLine
                If rowStr.Length > 0 AndAlso rowStr(0) <> "*" AndAlso rowStr(0) <> ";" Then
                    Dim splitted() As String = Split(rowStr, ",")
                    If splitted.Length >= 5 Then
                        Dim asFloat() As Single = New Single(splitted.Length - 1) {}
                        For i As Integer = 0 To splitted.Length - 1
                            asFloat(i) = Single.Parse(splitted(i), New Globalization.CultureInfo("en-US"))
                        Next
                        fileRows.Add(asFloat)
                    End If
                End If
            End While
            file.Dispose()
        End Sub

        ''' <summary>
        ''' One array per kept row: index 0 is the angle in degrees, 1 and 2 the origin, 3 and 4 the
        ''' steps between parallel lines, and 5 onward the dash lengths.
        ''' </summary>
        Private ReadOnly fileRows As New List(Of Single())

        Private Sub Createbitmap()
            ' Example: a raw size of 10 by 4 with factor 2 gives max 10 and k32 0.5, so the bitmap
            ' is 10 by 4 pixels; the larger side ends at 5 times the factor.
            rawImgSize = CalculateSize()
            Dim width As Single = rawImgSize.Width * _factor
            Dim height As Single = rawImgSize.Height * _factor

            Dim max As Single = Math.Max(rawImgSize.Height, rawImgSize.Width)
            ' A raw size of 0 keeps k32 at 1 and yields a zero-sized image, which is raised to 1
            ' by 1 below.
            If max <> 5 AndAlso max > 0 Then
                k32 = 5 / max
                width = rawImgSize.Width * _factor * k32
                height = rawImgSize.Height * _factor * k32
            Else
                k32 = 1
            End If

            ' Assigning a Single to an Integer rounds to the nearest whole number with ties to
            ' even, so a side of 0.4 becomes 0 and is then raised to 1.
            Dim w As Integer = width
            Dim h As Integer = height
            If w = 0 Then w = 1
            If h = 0 Then h = 1
            _patternImg = New Bitmap(w, h)

            unknownLength = max * 2 * k32

            DrawOnImg()
        End Sub

        Private Function CalculateSize() As SizeF
            Dim maxX As Single = 0
            Dim maxY As Single = 0
            Dim newSegment As Single = 0
            Dim sinVal As Single
            Dim cosVal As Single
            Dim s As Single
            Dim dist As Single
            Dim radAngle As Single

            ' Each row widens the extent in three ways: the total dash length projected on the
            ' line direction, the along step projected, and the across step projected on the
            ' direction at angle plus 90 degrees.
            For Each listN As Single() In fileRows
                radAngle = listN(0) * Math.PI / 180
                sinVal = Math.Sin(radAngle)
                cosVal = Math.Cos(radAngle)
                s = 0
                dist = 0
                newSegment = 0
                'Segments total
                If listN.Length > 5 Then
                    For i As Integer = 5 To listN.Length - 1
                        s += Math.Abs(listN(i))
                    Next
                    If s > 0 Then
                        ' The dash projection keeps its sign, so a run pointing toward negative x
                        ' or y never enlarges the extent; the step projections below use absolute
                        ' values.
                        dist += s * cosVal
                        newSegment += s * sinVal
                        If dist > maxX Then
                            maxX = dist
                        End If
                        If newSegment > maxY Then
                            maxY = newSegment
                        End If
                    End If
                End If

                ' Example: angle 0, dashes 0.5 and -0.25, and an across step of 1 give maxX 0.75
                ' from the dashes and maxY 1 from the across step, because sin of 90 degrees is 1.
                dist = Math.Abs(listN(3) * cosVal)
                newSegment = Math.Abs(listN(3) * sinVal)
                If dist > maxX Then
                    maxX = dist
                End If
                If newSegment > maxY Then
                    maxY = newSegment
                End If

                dist = Math.Abs(listN(4) * Math.Cos(radAngle + Math.PI / 2))
                newSegment = Math.Abs(listN(4) * Math.Sin(radAngle + Math.PI / 2))
                If dist > maxX Then
                    maxX = dist
                End If
                If newSegment > maxY Then
                    maxY = newSegment
                End If
            Next
            ' The width and height come from MathModule.Distanza_Single applied to the two axis
            ' extents.
            Dim width As Single = MathModule.Distanza_Single(0, 0, maxX, 0)
            Dim height As Single = MathModule.Distanza_Single(0, 0, 0, maxY)

            Return New SizeF(width, height)
        End Function


        Private Sub DrawOnImg()
            ' A 1 by 1 tile cannot show lines, so it is filled entirely with the line color.
            If _patternImg.Width = 1 AndAlso _patternImg.Height = 1 Then
                Using g As Graphics = Graphics.FromImage(_patternImg)
                    g.Clear(LineColor)
                End Using
                Return
            End If

            Using g As Graphics = Graphics.FromImage(_patternImg)
                g.Clear(BackColor)
                ' The flip and the shift make y grow upward, with y = 0 on the bottom pixel row: a
                ' point (x, y) lands at (x, Height - 1 - y).
                g.ScaleTransform(1, -1) 'Reflect
                g.TranslateTransform(0, -_patternImg.Height + 1)

                ' The factor is applied as a transform while k32 is applied to the numbers, and
                ' the pen width 1 / factor keeps strokes one pixel wide after scaling.
                g.ScaleTransform(_factor, _factor)
                Using pen As New Pen(LineColor, 1 / _factor)
                    Dim listN As Single()
                    For Each listN In fileRows
                        ' Each row is drawn twice, stepping its offsets forward and then backward
                        ' from the origin, so the line family covers both sides.
                        DrawLineGroup(listN, pen, g, False)
                        DrawLineGroup(listN, pen, g, True)
                    Next
                End Using
            End Using
        End Sub

        'Reversed boolean allow to know if we are printing the first line group direct or inverted(backwards)
        Private Sub DrawLineGroup(ByVal listN As Single(), ByVal p As Pen, ByVal gr As Graphics, ByVal reversed As Boolean)
            ' Restoring the saved state at the end keeps the origin shift, rotation and
            ' accumulated steps of one row out of the next row.
            Dim saveState As GraphicsState = gr.Save()
            gr.TranslateTransform(listN(1) * k32, listN(2) * k32)
            gr.RotateTransform(listN(0))

            Dim newH As Single
            Dim counter As Integer
            Dim i As Integer = -1
            Dim j As Integer = 0

            ' Each pass draws one line of the family, then moves to the next one by the two steps
            ' in the rotated frame.
            Do
                i += 1
                If listN.Length = 5 Then 'Single line no segment
                    gr.DrawLine(p, 0, 0, unknownLength, 0)
                Else
                    counter = 0
                    newH = 0
                    j = 0
                    ' Dash runs are laid from 0 toward positive x until the covered length exceeds
                    ' unknownLength or maxIter repetitions pass; positive entries draw and
                    ' advance, and negative entries only advance by the gap.
                    While Math.Abs(newH) <= unknownLength AndAlso j < maxIter
                        j += 1
                        For k As Integer = 5 To listN.Length - 1
                            If listN(k) > 0 Then
                                gr.DrawLine(p, newH, 0, newH + listN(k) * k32, 0)
                                newH += listN(k) * k32
                            Else
                                newH -= listN(k) * k32
                            End If
                            counter += 1
                        Next
                    End While

                    counter = 0
                    newH = 0
                    j = 0

                    ' The same sequence is then laid from 0 toward negative x in reverse order, so
                    ' each line extends both ways from its origin.
                    While Math.Abs(newH) <= unknownLength AndAlso j < maxIter
                        j += 1
                        For k As Integer = listN.Length - 1 To 5 Step -1
                            If listN(k) > 0 Then
                                gr.DrawLine(p, newH, 0, newH - listN(k) * k32, 0)
                                newH -= listN(k) * k32
                            Else
                                newH += listN(k) * k32
                            End If
                            counter += 1
                        Next
                    End While
                End If
                If reversed Then
                    gr.TranslateTransform(-listN(3) * k32, -listN(4) * k32)
                Else
                    gr.TranslateTransform(listN(3) * k32, listN(4) * k32)
                End If
            Loop While Visibile(listN, rawImgSize, i, reversed)
            gr.Restore(saveState)
        End Sub

        ''' <summary>
        ''' Returns False once iter passes maxIter; otherwise it locates the origin of line number
        ''' iter in raw units and tests it against a rectangle spanning the raw size on each side of
        ''' the origin, with a margin of 1.
        ''' </summary>
        Private Function Visibile(ByVal listN As Single(), ByVal rawImgSize As SizeF, ByVal iter As Integer, ByVal reversed As Boolean) As Boolean
            If iter > maxIter Then Return False

            Dim px As Single
            Dim py As Single
            Dim cosVal As Single
            Dim sinVal As Single
            Dim cosValMain As Single
            Dim sinValMain As Single

            If iter > 0 Then

                Dim radAngle As Single = listN(0) * Math.PI / 180

                sinVal = Math.Sin(radAngle)
                cosVal = Math.Cos(radAngle)

                sinValMain = Math.Sin(radAngle + Math.PI / 2)
                cosValMain = Math.Cos(radAngle + Math.PI / 2)

                ' Example: angle 0, origin (0, 0), along step 0, across step 1 and iter 2 give px
                ' of about 0 and py = 2.
                px = listN(1) + listN(3) * cosVal * iter + listN(4) * cosValMain * iter
                py = listN(2) + listN(3) * sinVal * iter + listN(4) * sinValMain * iter
            Else
                px = listN(1)
                py = listN(2)
            End If

            Dim pt0 As New PointF(px, py)

            Dim length = unknownLength / k32
            Dim pt1 As New PointF(pt0.X + length * cosVal, pt0.Y + length * sinVal)

            ' Rectangle example: a raw size of 5 by 2 gives x from -6 to 6 and y from -3 to 3.
            Return LineIntersectsRect(pt0, pt0, New RectangleF(-rawImgSize.Width - 1, -rawImgSize.Height - 1, rawImgSize.Width * 2 + 2, rawImgSize.Height * 2 + 2))
        End Function

        ''' <summary>
        ''' Colors fall back to black and white as in the constructor; the bitmap is rebuilt only
        ''' when the factor changes, and it is redrawn on every call so that new colors show.
        ''' </summary>
        Public Sub update(ByVal angle As Single, ByVal lineColor As System.Drawing.Color, ByVal backColor As System.Drawing.Color, ByVal factor As Single)
            If lineColor = Nothing Then
                _lineColor = System.Drawing.Color.Black
            Else
                _lineColor = lineColor
            End If
            If backColor = Nothing Then
                _backColor = System.Drawing.Color.White
            Else
                _backColor = backColor
            End If
            _angle = angle
            If _factor <> factor Then
                _factor = factor
                ' The old bitmap is released before Createbitmap replaces it with one sized for
                ' the new factor.
                _patternImg.Dispose()
                _patternImg = Nothing
                Createbitmap()
            End If
            DrawOnImg()
        End Sub

        ''' <summary>
        ''' Each call wraps the current tile in a new brush; the callers apply rotation to that
        ''' brush, and it is never drawn into the tile.
        ''' </summary>
        Friend Function getBrush() As TextureBrush
            Dim brush As TextureBrush = New TextureBrush(_patternImg)
            Return brush
        End Function

        Private isContent As Boolean
    End Class

    ''' <summary>
    ''' Keyed by file name or by the pattern text itself, with both kinds sharing one dictionary;
    ''' entries stay for the life of the process, because nothing here removes them.
    ''' </summary>
    Private Shared patternDB As Dictionary(Of String, GCadHatch) = New Dictionary(Of String, GCadHatch)()

    'Returns a TextureBrush from a pattern file
    Public Shared Function PatternFromFile(ByVal fileName As String, Optional angle As Single = 0.0F, Optional lineColor As Color = Nothing, Optional backColor As Color = Nothing, Optional factor As Single = 1.0F) As TextureBrush
        ' The angle is also stored on the cached hatch, but the tile is drawn unrotated and only
        ' the brush transform turns it; an angle of 0 skips the transform.
        Dim brush = getBrushFromFile(fileName, angle, lineColor, backColor, factor)
        If angle = 0 Then Return brush
        brush.RotateTransform(angle)
        Return brush
    End Function

    'Returns a TextureBrush from pattern content
    Public Shared Function PatternFromHatchContent(ByVal patternContent As String, Optional angle As Single = 0.0F, Optional lineColor As Color = Nothing, Optional backColor As Color = Nothing, Optional factor As Single = 1.0F) As TextureBrush
        ' Works like PatternFromFile, with the text itself as the cache key.
        Dim brush = getBrushFromHatchContent(patternContent, angle, lineColor, backColor, factor)
        If angle = 0 Then Return brush
        brush.RotateTransform(angle)
        Return brush
    End Function

    Private Shared Function getBrushFromFile(ByVal fileName As String, Optional angle As Single = 0.0F, Optional lineColor As Color = Nothing, Optional backColor As Color = Nothing, Optional factor As Single = 1.0F) As TextureBrush
        ' A cached hatch is updated only when the angle, either color or the factor differs from
        ' what it holds; a new key is parsed and drawn once, then reused.
        If patternDB.ContainsKey(fileName) Then
            If angle <> patternDB(fileName).Angle OrElse lineColor <> patternDB(fileName).LineColor OrElse backColor <> patternDB(fileName).BackColor OrElse factor <> patternDB(fileName).Factor Then
                patternDB(fileName).update(angle, lineColor, backColor, factor)
            End If
        Else
            patternDB.Add(fileName, New GCadHatch(fileName, angle, lineColor, backColor, factor, False))
        End If

        Return patternDB(fileName).getBrush
    End Function

    Private Shared Function getBrushFromHatchContent(ByVal hatchContent As String, Optional angle As Single = 0.0F, Optional lineColor As Color = Nothing, Optional backColor As Color = Nothing, Optional factor As Single = 1.0F) As TextureBrush
        ' Content mode keys on the full text, so texts that differ only in spacing or comment rows
        ' are cached as separate patterns.
        If patternDB.ContainsKey(hatchContent) Then
            If angle <> patternDB(hatchContent).Angle OrElse lineColor <> patternDB(hatchContent).LineColor OrElse backColor <> patternDB(hatchContent).BackColor OrElse factor <> patternDB(hatchContent).Factor Then
                patternDB(hatchContent).update(angle, lineColor, backColor, factor)
            End If
        Else
            patternDB.Add(hatchContent, New GCadHatch(hatchContent, angle, lineColor, backColor, factor, True))
        End If

        Return patternDB(hatchContent).getBrush
    End Function

End Class
End Namespace
