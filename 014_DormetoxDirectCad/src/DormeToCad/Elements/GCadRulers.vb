' Draws horizontal and vertical rulers along the top and left edges of the CAD bitmap, shades the
' parts of each ruler that lie outside the drawing's extents, and lets the user place, edit and
' remove guide-line markers by clicking on the rulers. Draw is the entry point: it paints both
' rulers, then the corner square, then any markers, and it stores the ruler rectangles HRul and
' VRul as a side effect. Contains and the mouse handlers later use those rectangles for hit
' testing, so they always reflect the last paint. A left click removes the marker under the
' cursor, or otherwise asks for a new coordinate. A right click records the marker under the
' cursor in lastMarker, which the context-menu handlers then act on, and every change ends with
' CAD.DrawAll.
Imports System.Drawing.Drawing2D

Namespace DormeToCad.Elements

    <Serializable()>
    Partial Public Class GCadRulers
        Implements ICloneable

        ''' <summary>
        ''' Created lazily when the first marker is added, so it stays Nothing until then and every
        ''' reader checks for that. Marker does not override Equals, so the set compares by
        ''' reference and two markers with the same value can coexist.
        ''' </summary>
        Private markers As HashSet(Of Marker)

        'Core
        Private CAD As DirectCAD

        ''' <summary>
        ''' Both rectangles are rebuilt on every Draw. Before the first paint they are empty, so
        ''' Contains returns False.
        ''' </summary>
        Private HRul As RectangleF 'The drawing area of the horizontal ruler with the corner
        Private VRul As RectangleF 'The drawing area of the vertical ruler with the corner


        ''' <summary>
        ''' Ruler thickness in pixels. The left-click handler also uses it to decide whether the top
        ''' band or the left band was clicked.
        ''' </summary>
        Private RL_Size As Integer
        ''' <summary>
        ''' Number of equal divisions of the horizontal ruler. Each whole division gets a label and
        ''' each half division gets a tick. It also sets the vertical division count through the
        ''' spacing ratio.
        ''' </summary>
        Private RL_Steps As Integer
        Private RL_BorderColor As Color
        Private RL_InsideColor As Color
        Private RL_TickColor As Color
        Private RL_TextColor As Color
        ''' <summary>
        ''' The constructor replaces this default through the Font property.
        ''' </summary>
        Private RL_Font As New Font("Segoe UI", 8)
        Private RL_NumDecimals As Integer
        Private RL_OutsideColor As Color

        ''' <summary>
        ''' The border on the long edges of each ruler is Size times this factor. With the default
        ''' Size of 20 that is 4 pixels.
        ''' </summary>
        Private ReadOnly paddingFactor As Single = 0.2
        ''' <summary>
        ''' Kept in step with RL_Size by the Size setter, never assigned directly.
        ''' </summary>
        Private padding As Single

        Private RL_markersColor As Color
        ''' <summary>
        ''' Half-width in pixels of the clickable strip around a marker. The default of 5 gives a
        ''' 10-pixel strip.
        ''' </summary>
        Private RL_MarkerDetectionDistance As Integer = 5

        ''' <summary>
        ''' Centres text both ways on the given point, so labels sit centred on their division
        ''' positions.
        ''' </summary>
        Private sf As StringFormat

        ''' <summary>
        ''' The menu and its items are created once and reassembled on each right click.
        ''' </summary>
        Private cMenu As New ContextMenu
        Private WithEvents cMenu_deleteAll As New MenuItem() With {.Text = "Delete all markers"}
        Private WithEvents cMenu_Edit As New MenuItem() With {.Text = "Edit marker"}
        Private WithEvents cMenu_Remove As New MenuItem() With {.Text = "Remove marker"}


        Public Sub New(ByVal d As DirectCAD)
            CAD = d
            ' Set through the property rather than the field so that padding is derived as well
            ' (20 × 0.2 = 4).
            Size = 20
            StepValue = 20
            BorderColor = Color.FromArgb(255, 231, 231, 231)
            InsideColor = Color.White
            TickColor = Color.FromArgb(255, 66, 66, 66)
            TextColor = Color.FromArgb(255, 66, 66, 66)
            Font = New Font("Segoe UI", 7.8)
            Decimals = 0
            OutsideColor = Color.FromArgb(255, 199, 199, 199)
            RL_markersColor = Color.FromArgb(255, 50, 50, 50)

            sf = New StringFormat() With {.LineAlignment = StringAlignment.Center,
                                          .Alignment = StringAlignment.Center}
        End Sub


        ''' <summary>
        ''' Main methos which draws control on CAD surface.
        ''' </summary>
        ''' <remarks></remarks>
        Friend Sub Draw()
            ' Nothing is drawn on the preview bitmap during print preview.
            If CAD Is Nothing OrElse CAD.PrintPreview Then Exit Sub

            Dim Gr As Graphics
            ' A new Graphics wraps the CAD bitmap for this pass and is disposed at the end.
            Gr = Graphics.FromImage(CAD.BMP)
            Gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode

            Dim extends As RectangleF = CAD.MaxExtendRect

            ' The horizontal ruler must be drawn first, because the vertical ruler reads
            ' HRul.Width to size its divisions.
            DrawHorizontalRuler(Gr, extends)
            DrawVerticalRuler(Gr, extends)
            ' The corner is painted after both rulers so that it covers their overlapping ends at
            ' the top-left.
            DrawCorner(Gr)

            ' Markers are drawn last, so their lines lie on top of the rulers.
            If Not markers Is Nothing AndAlso markers.Count > 0 Then
                DrawMarkers(Gr, extends)
            End If

            Gr.Dispose()

        End Sub

        ''' <summary>
        ''' Draw corner at (0,0)
        ''' </summary>
        ''' <param name="gr"></param>
        ''' <remarks></remarks>
        Private Sub DrawCorner(gr As Graphics)

            ' Spans from -1 to Size on both axes, matching where the two ruler rectangles meet.
            Dim cornerRect As New RectangleF(-1, -1, RL_Size + 1, RL_Size + 1)

            Using b As New SolidBrush(BorderColor)
                gr.FillRectangle(b, cornerRect)
            End Using

            ' Insets by padding on all four sides. With Size 20 the inner square runs from 3 to
            ' 16.
            cornerRect = RectangleF.FromLTRB(cornerRect.Left + padding, _
                                             cornerRect.Top + padding, _
                                             cornerRect.Right - padding, _
                                             cornerRect.Bottom - padding)

            Using b As New SolidBrush(RL_InsideColor)
                gr.FillRectangle(b, cornerRect)
            End Using

        End Sub

        ''' <summary>
        ''' Horizontal ruler to draw
        ''' </summary>
        ''' <param name="Gr"></param>
        ''' <remarks></remarks>
        Private Sub DrawHorizontalRuler(ByVal Gr As Graphics, _
                                        mex As RectangleF)

            'Full drawing surface
            HRul = Rectangle.FromLTRB(RL_Size - 1, _
                                       -1, _
                                       CInt(CAD.PScale.Width + 1), _
                                       RL_Size + 1)

            'Inner drawing surface
            Dim HRulInside As RectangleF = RectangleF.FromLTRB(HRul.Left, _
                                                               HRul.Top + padding, _
                                                               HRul.Right, _
                                                               HRul.Bottom - padding)

            'Draw border and inside background color
            Using b As New SolidBrush(BorderColor)
                ' HRul runs from x = Size-1 to one pixel past the canvas width, and from y = -1 to
                ' Size+1. The inner strip built from it is inset only on its top and bottom edges.
                Gr.FillRectangle(b, HRul)
            End Using

            Using b As New SolidBrush(RL_InsideColor)
                Gr.FillRectangle(b, HRulInside)
            End Using

            'Draw outside background
            Using b As New SolidBrush(RL_OutsideColor)
                ' If the drawing's left edge maps to a pixel right of the ruler's start, the band
                ' before it is outside the drawing. For example, with the left edge at 100 px and
                ' the inner strip starting at 19, the band from 19 to 100 (81 px wide) is shaded.
                ' If the edge lies beyond the right end, the whole ruler is shaded.
                If CAD.xToPix(mex.Left) > HRulInside.Left Then
                    If CAD.xToPix(mex.Left) < HRulInside.Right Then
                        Gr.FillRectangle(b, HRulInside.Left, HRulInside.Top, CAD.xToPix(mex.Left) - HRulInside.Left, HRulInside.Height)
                    Else
                        Gr.FillRectangle(b, HRulInside)
                    End If
                End If

                ' This is the mirror case for the drawing's right edge: it shades from the edge to
                ' the ruler's end, or the whole strip if the edge lies before the ruler's start.
                If CAD.xToPix(mex.Right) < HRulInside.Right Then
                    If CAD.xToPix(mex.Right) > HRulInside.Left Then
                        Gr.FillRectangle(b, CAD.xToPix(mex.Right), HRulInside.Top, HRulInside.Right - CAD.xToPix(mex.Right), HRulInside.Height)
                    Else
                        Gr.FillRectangle(b, HRulInside)
                    End If
                End If

            End Using


            Using p As New Pen(RL_TickColor)
                Using b As New SolidBrush(RL_TextColor)
                    ' The vertical centre of the inner strip, used both as the label baseline and
                    ' as the midpoint of each tick.
                    Dim textY As Single = HRulInside.Top + HRulInside.Height * 0.5
                    Dim d As Single

                    Dim isTick As Boolean = True
                    ' isTick starts True and flips before each use, so whole values of i draw
                    ' labels and half values draw ticks. With Steps 20, labels fall at i = 1 to 19
                    ' and ticks at 1.5 to 18.5. A step of 0.5 is exact in floating point, so i
                    ' does not drift.
                    For i As Single = 1 To RL_Steps - 1 Step 0.5
                        isTick = Not isTick
                        ' Linear position of division i. For example, with an inner width of 1000
                        ' and Steps 20, i = 3 lands 150 px from the left edge.
                        d = HRulInside.Left + HRulInside.Width / RL_Steps * i

                        If Not isTick Then
                            ' The label converts the pixel position back to drawing units, so the
                            ' numbers follow the current pan and zoom.
                            Gr.DrawString(FormatText(RL_NumDecimals, CAD.xPixToPt(d)), RL_Font, b, d, textY, sf)
                        Else
                            ' Each tick covers the middle half of the strip's height.
                            Gr.DrawLine(p, d, textY - HRulInside.Height * 0.25F, d, textY + HRulInside.Height * 0.25F)
                        End If
                    Next
                End Using
            End Using

        End Sub

        ''' <summary>
        ''' Vertical ruler to draw
        ''' </summary>
        ''' <param name="Gr"></param>
        ''' <remarks></remarks>
        Private Sub DrawVerticalRuler(ByVal Gr As Graphics, _
                                      mexOrig As RectangleF)

            'Full drawing surface
            VRul = Rectangle.FromLTRB(-1, _
                                      RL_Size - 1, _
                                      RL_Size + 1, _
                                      CInt(CAD.PScale.Height + 1))

            Dim mex As RectangleF

            ' When IsInverted is False, the rectangle is moved up by its height so that mex.Top
            ' holds the original bottom value, which is what is compared against the ruler's top.
            ' For example, with Y = 0 and Height = 50, Top becomes 50.
            If PubFun.IsInverted Then
                mex = mexOrig
            Else
                mex = New RectangleF(mexOrig.X, mexOrig.Y + mexOrig.Height, mexOrig.Width, mexOrig.Height)
            End If

            'Inner drawing surface
            Dim VRulInside As RectangleF = RectangleF.FromLTRB(VRul.Left + padding, _
                                                               VRul.Top, _
                                                               VRul.Right - padding, _
                                                               VRul.Bottom)

            'Draw border and inside background color
            Using b As New SolidBrush(BorderColor)
                ' VRul runs from y = Size-1 to one pixel past the canvas height. The inner strip
                ' is inset only on its left and right edges.
                Gr.FillRectangle(b, VRul)
            End Using

            Using b As New SolidBrush(RL_InsideColor)
                Gr.FillRectangle(b, VRulInside)
            End Using

            'Draw outside background
            Using b As New SolidBrush(RL_OutsideColor)
                ' Shades the band above the drawing's upper edge, or the whole strip if that edge
                ' lies below the ruler.
                If CAD.yToPix(mex.Top) > VRulInside.Top Then
                    If CAD.yToPix(mex.Top) < VRulInside.Bottom Then
                        Gr.FillRectangle(b, VRulInside.Left, VRulInside.Top, VRulInside.Width, CAD.yToPix(mex.Top) - VRulInside.Top)
                    Else
                        Gr.FillRectangle(b, VRulInside)
                    End If
                End If

                ' Moves the rectangle down by twice its height, so that mex.Bottom equals the
                ' original Y. Continuing the example, Y becomes -50 and Bottom becomes 0.
                If Not PubFun.IsInverted Then mex.Y -= (2 * mex.Height)

                ' Shades the band below the drawing's lower edge, or the whole strip if that edge
                ' lies above the ruler.
                If CAD.yToPix(mex.Bottom) < VRulInside.Bottom Then
                    If CAD.yToPix(mex.Bottom) > VRulInside.Top Then
                        Gr.FillRectangle(b, VRulInside.Left, CAD.yToPix(mex.Bottom), VRulInside.Width, VRulInside.Bottom - CAD.yToPix(mex.Bottom))
                    Else
                        Gr.FillRectangle(b, VRulInside)
                    End If
                End If


            End Using

            Using p As New Pen(RL_TickColor)
                Using b As New SolidBrush(RL_TextColor)
                    ' Despite its name, this holds the horizontal centre of the vertical strip,
                    ' which is where labels and ticks are centred.
                    Dim textY As Single = VRulInside.Left + VRulInside.Width * 0.5
                    Dim d As Single
                    Dim isTick As Boolean = True

                    ' Scales the division count so vertical spacing matches horizontal spacing in
                    ' pixels. For example, 20 × 600 / 1000 gives 12. The result is floored to a
                    ' whole number, and at least 1 division is kept.
                    Dim nSteps As Integer = CInt(Math.Floor(RL_Steps * VRul.Height / HRul.Width))
                    If nSteps <= 0 Then nSteps = 1

                    For i As Single = 1 To nSteps - 1 Step 0.5
                        isTick = Not isTick
                        ' Same half-step scheme as the horizontal ruler, with labels on whole i
                        ' and ticks on half i.
                        d = VRulInside.Top + VRulInside.Height / nSteps * i

                        If Not isTick Then
                            ' The state is saved so that the translate and rotate apply only to
                            ' this label.
                            Dim s As Drawing2D.GraphicsState = Gr.Save()

                            ' Moves the origin to the label position and turns it by -90 degrees,
                            ' so the text reads bottom to top while centred on the division.
                            Gr.TranslateTransform(textY, d)
                            Gr.RotateTransform(-90)
                            Gr.DrawString(FormatText(RL_NumDecimals, CAD.yPixToPt(d)), RL_Font, b, 0, 0, sf)

                            ' Restoring the state is required, otherwise later ticks and labels
                            ' would be drawn in the rotated frame.
                            Gr.Restore(s)

                        Else
                            ' Each tick is a horizontal line covering the middle half of the
                            ' strip's width.
                            Gr.DrawLine(p, textY - VRulInside.Width * 0.25F, d, textY + VRulInside.Width * 0.25F, d)
                        End If
                    Next
                End Using
            End Using
        End Sub


        ''' <summary>
        ''' If enabled and markers prensent, draws every marker Marker
        ''' </summary>
        ''' <param name="gr">Ruler Graphics</param>
        ''' <remarks></remarks>
        Private Sub DrawMarkers(gr As Graphics, _
                                mex As RectangleF)
            Dim valPix As Single

            Using p As New Pen(RL_markersColor), markerBrush As New SolidBrush(RL_markersColor)
                For Each m As Marker In markers

                    Select Case m.Direction

                        Case Marker.Directions.V

                            ' A V marker holds an x value and is drawn as a vertical line across
                            ' the full canvas height.
                            valPix = CAD.xToPix(m.Value)

                            ' It is drawn only when its pixel lies past the ruler thickness and
                            ' inside the canvas, so a marker sitting on the left ruler or off
                            ' screen is skipped.
                            If valPix > RL_Size AndAlso valPix < CAD.PScale.Width Then
                                gr.DrawLine(p, valPix, 0, valPix, CAD.PScale.Height)
                            End If

                        Case Marker.Directions.H

                            ' An H marker holds a y value and is drawn as a horizontal line across
                            ' the full canvas width, under the same range check against the canvas
                            ' height.
                            valPix = CAD.yToPix(m.Value)

                            If valPix > RL_Size AndAlso valPix < CAD.PScale.Height Then
                                gr.DrawLine(p, 0, valPix, CAD.PScale.Width, valPix)
                            End If
                    End Select
                Next

            End Using
        End Sub

        ''' <summary>
        ''' Draws a single line in the CAD foreground colour and line width, either on the print
        ''' preview Graphics or on the screen bitmap.
        ''' </summary>
        Private Sub xLine(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single)
            Dim p As New Pen(CAD.ForeColor)
            p.Width = CAD.DrawWidth

            Dim Gr As Graphics
            If CAD.PrintPreview Then
                Gr = CAD.PrintGr
                ' In preview the pen width is divided by the printer's horizontal DPI and
                ' multiplied by the user print scale.
                p.Width = p.Width / Gr.DpiX * CAD.PrinterScaleUser
            Else
                Gr = Graphics.FromImage(CAD.BMP)
            End If

            Gr.DrawLine(p, x1, y1, x2, y2)
            p.Dispose()
        End Sub

        ''' <summary>
        ''' Custom number formatting for CAD application
        ''' </summary>
        ''' <param name="v">Value to be formatted</param>
        ''' <returns>Formatted value (String)</returns>
        ''' <remarks></remarks>
        Function FormatText(nDec As Integer, v As Double) As String
            ' Counts from 0 to 3 give fixed decimals with at least one leading digit, so 12.3 with
            ' 2 decimals becomes "12.30".
            Select Case nDec
                Case 0 : Return v.ToString("#0")
                Case 1 : Return v.ToString("#0.0")
                Case 2 : Return v.ToString("#0.00")
                Case 3 : Return v.ToString("#0.000")
                ' Any other count, including a negative one, falls back to scientific notation.
                Case Else : Return v.ToString("E")

            End Select
        End Function

        ''' <summary>
        ''' The hit test uses the rectangles from the last Draw, so it matches what is currently on
        ''' screen.
        ''' </summary>
        Friend Function Contains(location As Point) As Boolean
            Return HRul.Contains(location) OrElse VRul.Contains(location)
        End Function

        ''' <summary>
        ''' Only left and right buttons do anything; every other button is ignored.
        ''' </summary>
        Friend Sub HandleMouseDown(sender As Object, e As MouseEventArgs)
            Select Case e.Button

                Case MouseButtons.Left
                    HandleMouseLeft(e)
                Case MouseButtons.Right
                    handleMouseRight(e)
                Case Else
                    Return

            End Select
        End Sub

        Private Sub handleMouseRight(e As MouseEventArgs)

            ' Cleared first so that a right click away from every marker offers only "Delete all".
            lastMarker = Nothing
            ' Without markers no menu is shown at all. This guarantees markers is not Nothing when
            ' any menu handler runs.
            If markers Is Nothing OrElse markers.Count < 1 Then Return

            For Each m As Marker In markers
                ' The first marker whose strip contains the click wins. HashSet order is not
                ' defined, so with overlapping strips which marker is picked is arbitrary.
                If m.MakeDeletionAreaPix(CAD, VRul, HRul, RL_MarkerDetectionDistance).Contains(e.Location) Then
                    lastMarker = m
                    Exit For
                End If
            Next

            'Draw marker style context menu
            cMenu.MenuItems.Clear()

            ' Edit and Remove are offered only when a marker was hit, so those handlers run only
            ' when lastMarker is set.
            If Not lastMarker Is Nothing Then
                cMenu.MenuItems.Add(cMenu_Edit)
                cMenu.MenuItems.Add(cMenu_Remove)
                cMenu.MenuItems.Add("-")
            End If
            cMenu.MenuItems.Add(cMenu_deleteAll)

            ' The menu opens at the click point in canvas coordinates.
            cMenu.Show(CAD.Cnvs, e.Location)
        End Sub

        Private Sub HandleMouseLeft(e As MouseEventArgs)

            Dim markerToRemove As Marker = Nothing

            ' A click on an existing marker's strip removes that marker and redraws.
            If Not markers Is Nothing AndAlso markers.Count > 0 Then
                For Each m As Marker In markers
                    If m.MakeDeletionAreaPix(CAD, VRul, HRul, RL_MarkerDetectionDistance).Contains(e.Location) Then
                        markerToRemove = m
                        Exit For
                    End If
                Next

                If Not markerToRemove Is Nothing Then
                    markers.Remove(markerToRemove)
                    CAD.DrawAll()
                End If
            End If

            ' A removal consumes the click, so no new marker is proposed.
            If Not markerToRemove Is Nothing Then Exit Sub


            Dim s As String
            Dim f As Single

            ' The top band is tested first, so a click in the corner square asks for an x value.
            If e.Y < RL_Size Then
                ' The input box is prefilled with the clicked position in drawing units, rounded
                ' to two decimals.
                s = InputBox("x = ", , CAD.xPixToPt(e.X).ToString("0.00"))

                ' Cancelling returns an empty string, which fails to parse, so nothing is added.
                ' Parsing uses the current culture.
                If Single.TryParse(s, f) Then
                    If markers Is Nothing Then markers = New HashSet(Of Marker)
                    markers.Add(New Marker(Marker.Directions.V, f))
                    CAD.DrawAll()
                End If

            ElseIf e.X < RL_Size Then
                ' Same flow for the left band, which creates a horizontal marker at the entered y
                ' value.
                s = InputBox("y = ", , CAD.yPixToPt(e.Y).ToString("0.00"))

                If Single.TryParse(s, f) Then
                    If markers Is Nothing Then markers = New HashSet(Of Marker)
                    markers.Add(New Marker(Marker.Directions.H, f))
                    CAD.DrawAll()
                End If
            End If

        End Sub

        Private Sub CMenu_deleteAll_Click(sender As Object, e As EventArgs) Handles cMenu_deleteAll.Click
            lastMarker = Nothing
            ' markers is non-empty here, because the menu is only shown after handleMouseRight
            ' confirmed it.
            markers.Clear()
            CAD.DrawAll()
        End Sub

        ''' <summary>
        ''' Set by a right click and read by the Edit and Remove handlers. It is cleared on right
        ''' click, after a removal and by "Delete all".
        ''' </summary>
        Private lastMarker As Marker

        ''' <summary>
        ''' The Contains check skips a marker that is no longer in the set.
        ''' </summary>
        Private Sub CMenu_Remove_Click(sender As Object, e As EventArgs) Handles cMenu_Remove.Click
            If markers.Contains(lastMarker) Then
                markers.Remove(lastMarker)
                lastMarker = Nothing
                CAD.DrawAll()
            End If
        End Sub

        Private Sub CMenu_Edit_Click(sender As Object, e As EventArgs) Handles cMenu_Edit.Click

            Dim s As String

            ' The prompt and the prefilled value depend on the marker's axis.
            If lastMarker.Direction = Marker.Directions.V Then
                s = InputBox("x = ", , lastMarker.Value.ToString("0.00"))
            Else
                s = InputBox("y = ", , lastMarker.Value.ToString("0.00"))

            End If

            Dim f2 As Single
            If Single.TryParse(s, f2) Then
                ' Value is changed in place. The set compares by reference, so the entry stays
                ' valid.
                lastMarker.Value = f2
                CAD.DrawAll()
            End If
        End Sub

        Public Property Size() As Integer
            Get
                Return RL_Size
            End Get
            Set(ByVal value As Integer)
                ' padding is recomputed together with the size, so the insets always follow the
                ' ruler thickness.
                RL_Size = value
                padding = RL_Size * paddingFactor
            End Set
        End Property

        Public Property StepValue() As Integer
            Get
                Return RL_Steps
            End Get
            Set(ByVal value As Integer)
                ' This count also drives the vertical division count through the ratio in
                ' DrawVerticalRuler.
                RL_Steps = value
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return RL_BorderColor
            End Get
            Set(ByVal value As Color)
                RL_BorderColor = value
            End Set
        End Property

        Public Property InsideColor() As Color
            Get
                Return RL_InsideColor
            End Get
            Set(ByVal value As Color)
                RL_InsideColor = value
            End Set
        End Property

        Public Property TickColor() As Color
            Get
                Return RL_TickColor
            End Get
            Set(ByVal value As Color)
                RL_TickColor = value
            End Set
        End Property

        Public Property TextColor() As Color
            Get
                Return RL_TextColor
            End Get
            Set(ByVal value As Color)
                RL_TextColor = value
            End Set
        End Property

        Public Property Font() As Font
            Get
                Return RL_Font
            End Get
            Set(ByVal value As Font)
                RL_Font = value
            End Set
        End Property

        Public Property Decimals() As Integer
            Get
                Return RL_NumDecimals
            End Get
            Set(ByVal value As Integer)
                ' Passed to FormatText, where 0 to 3 give fixed decimals and any other value gives
                ' scientific notation.
                RL_NumDecimals = value
            End Set
        End Property

        Public Property OutsideColor() As Color
            Get
                Return RL_OutsideColor
            End Get
            Set(ByVal value As Color)
                RL_OutsideColor = value
            End Set
        End Property

        Public Property MarkersColor() As Color
            Get
                Return RL_markersColor
            End Get
            Set(ByVal value As Color)
                RL_markersColor = value
            End Set
        End Property

        Public Property MarkerDetectionDistance() As Integer
            Get
                Return RL_MarkerDetectionDistance
            End Get
            Set(ByVal value As Integer)
                ' Used as the half-height or half-width of each marker's clickable strip.
                RL_MarkerDetectionDistance = value
            End Set
        End Property

        Private Class Marker
            ''' <summary>
            ''' Named by the line's orientation: V markers hold an x value and are drawn as vertical
            ''' lines, H markers hold a y value and are drawn as horizontal lines.
            ''' </summary>
            Public Enum Directions
                H = 0
                V = 1
            End Enum

            ''' <summary>
            ''' Fixed at construction. Only Value can change, through the Edit menu.
            ''' </summary>
            Public ReadOnly Property Direction As Directions
            Public Property Value As Single

            Public Sub New(d As Directions, value As Single)
                Me.Direction = d
                Me.Value = value
            End Sub

            ''' <summary>
            ''' Returns the marker's clickable strip on its own ruler, 2 × distance wide and centred
            ''' on the marker's pixel. For example, an H marker at y pixel 200 with distance 5
            ''' covers y 195 to 205 across the vertical ruler's width.
            ''' </summary>
            Public Function MakeDeletionAreaPix(Cad As DirectCad, vRul As RectangleF, hRul As RectangleF, distance As Integer) As RectangleF
                Select Case Direction
                    Case Directions.H
                        Return New RectangleF(vRul.Left, _
                                              Cad.yToPix(Value) - distance, _
                                              vRul.Width, _
                                              CInt(distance * 2))

                    ' V markers, and any other direction, get a strip across the horizontal
                    ' ruler's height, centred on the x pixel.
                    Case Else
                        Return New RectangleF(Cad.xToPix(Value) - distance, _
                                               hRul.Top, _
                                               CInt(distance * 2), _
                                               hRul.Height)
                End Select
            End Function

        End Class

    End Class

End Namespace
