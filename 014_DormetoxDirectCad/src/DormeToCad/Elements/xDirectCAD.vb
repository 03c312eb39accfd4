' Draws a background grid over the visible world area of a DirectCAD view, and defines drawing
' layers that have a name, a visibility flag and a colour. GCadGrid binds to a DirectCAD at
' construction. On each Draw it converts its cell size to pixels and, if asked, doubles or halves
' the spacing against a cap of about 20 cells. It then shifts the start so that lines pass through
' world zero and draws either lines or point markers. GCadLayer stores its colour as an ARGB
' number, raises ColorChanged on every colour set and copies its identity when cloned.
Imports System.IO.Path
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Dormeto.xDirectCad.DormeToCad.Objects

Namespace DormeToCad.Elements

#Region "Grid"
    <Serializable()> _
    Public Class GCadGrid
        Implements ICloneable

        Public Enum GridAspects
            DOTTED
            CROSSED
            LINES
        End Enum

        Public Sub New()
            ' The target view comes from dcTemp as it stands when the grid is built. Because CAD
            ' is ReadOnly, a grid stays bound to that view for its whole life.
            CAD = dcTemp
        End Sub

        Friend Sub Draw()
            Dim a, b, gx, gy As Double
            Dim xx, yy As Single
            Dim miny, maxy As Object
            Dim minX_, minY_ As Double

            ' Refreshed on every Draw, so the grid always follows the current pan and zoom of the
            ' canvas.
            bx = CAD.GetWorldViewPort(CAD.Cnvs)

            ' Cell width and height become pixel spacings, measured from the pixel of world 0 to
            ' the pixel of one cell. All the stepping below is done in pixels.
            gx = Distanza_Single(CAD.xToPix(_gridCellSize(0)), 0, CAD.xToPix(0), 0)

            gy = Distanza_Single(CAD.xToPix(_gridCellSize(1)), 0, CAD.xToPix(0), 0)

            xx = Distanza_Single(CAD.xToPix(bx.Max.x), 0, CAD.xToPix(bx.Min.x), 0)

            yy = Distanza_Single(CAD.yToPix(bx.Max.y), 0, CAD.yToPix(bx.Min.y), 0)

            If DinamicHalvin Then

                'solo nella direzione x

                If xx / gx > _gridCapValue Then


                    ' Doubling stops once the spacing would pass 50 px. With xx=1000 and gx=10 the
                    ' spacing goes 10 to 20 to 40, since 80 would exceed 50, which gives 25 cells.
                    While gx * 2 <= 50 AndAlso xx / gx > _gridCapValue
                        gx *= 2
                    End While

                Else

                    ' Halving stops as soon as the count reaches the cap, or if halving would
                    ' reach zero. With xx=300 and gx=30 the count is 10, so gx becomes 15 and the
                    ' count is 20.
                    While xx / gx < _gridCapValue
                        Dim halfLenght As Single
                        halfLenght = gx * 0.5

                        If halfLenght > 0 Then gx = halfLenght Else Exit While

                    End While

                End If
                'solo nella direzione y

                If yy / gy > _gridCapValue Then


                    While gy * 2 <= 50 AndAlso yy / gy > _gridCapValue
                        gy *= 2
                    End While

                Else

                    While yy / gy < _gridCapValue
                        Dim halfLenght As Single
                        halfLenght = gy * 0.5

                        If halfLenght > 0 Then gy = halfLenght Else Exit While

                    End While

                End If

                ' Takes the axis whose viewport holds relatively more cells as the reference and
                ' derives the other spacing from it. This keeps the width-to-height ratio of the
                ' configured cell.
                If xx / _gridCellSize(0) > yy / _gridCellSize(1) Then
                    gy = gx * _gridCellSize(1) / _gridCellSize(0)
                Else
                    gx = gy * _gridCellSize(0) / _gridCellSize(1)
                End If

            End If

            ' retrieve min & max in x and y directions
            maxy = CAD.yToPix(bx.Max.y)
            miny = CAD.yToPix(bx.Min.y)
            minX_ = CAD.xToPix(0)
            ' Moves the pixel of world x=0 back by whole cells toward the left edge of the
            ' viewport. With origin pixel 100, edge pixel 0 and gx=30, minX_=100-3*30=10, so lines
            ' fall at 10, 40, 70 and 100, and one of them passes through the origin.
            minX_ -= gx * Floor(Distanza_Single(minX_, 0, CAD.xToPix(bx.Min.x), 0) / gx) * Sign(minX_)
            minY_ = CAD.yToPix(0)
            ' Same whole-cell alignment as for x, using the vertical spacing gy.
            minY_ -= gy * Floor(Distanza_Single(minY_, 0, CAD.yToPix(bx.Min.y), 0) / gy) * Sign(minY_)
            Select Case _gridAspect

                Case GridAspects.LINES
                    ' The loop steps across the viewport in pixels. Each vertical line is placed
                    ' at the aligned pixel, turned back into a world x, and spans the full world
                    ' height of the box.
                    For a = CAD.xToPix(bx.Min.x) To CAD.xToPix(bx.Max.x) Step gx

                        CAD.dwLine(CAD.xPixToPt(CSng(a + minX_)), bx.Min.y, CAD.xPixToPt(CSng(a + minX_)), bx.Max.y, _gridColor, System.Drawing.Drawing2D.DashStyle.Solid)

                    Next a

                    ' miny and maxy are Object-typed, so this loop runs with late-bound limits.
                    For b = miny To maxy Step gy

                        CAD.dwLine(bx.Min.x, CAD.yPixToPt(CSng(b + minY_)), bx.Max.x, CAD.yPixToPt(CSng(b + minY_)), _gridColor, System.Drawing.Drawing2D.DashStyle.Solid)

                    Next b

                Case Else
                    Dim sa As GCadPoint.ShapeAspect

                    ' Only CROSSED and DOTTED reach this branch, so each of them maps to a point
                    ' shape.
                    Select Case _gridAspect

                        Case GridAspects.CROSSED : sa = GCadPoint.ShapeAspect.Cross
                        Case GridAspects.DOTTED : sa = GCadPoint.ShapeAspect.Circle

                    End Select

                    ' One marker is drawn at each intersection of the x and y steps, so the number
                    ' of markers is the product of the two loop counts.
                    For a = CAD.xToPix(bx.Min.x) To CAD.xToPix(bx.Max.x) Step gx

                        For b = miny To maxy Step gy

                            CAD.dwPoint(CAD.xPixToPt(CSng(a + minX_)), CAD.yPixToPt(CSng(b + minY_)), _gridColor, _dotSize, sa, 0)

                        Next b

                    Next a
            End Select

        End Sub

        Public WriteOnly Property GridCellSize() As Single
            Set(ByVal Value As Single)
                If Value <= 0 Then Throw New ArgumentException("GridCellSize can't be <= 0")
                ' A new array sets both dimensions at once, so a clone that shares the old array
                ' is not affected.
                _gridCellSize = {Value, Value}
            End Set
        End Property

        Public Property GridCellWidth() As Single
            Get
                Return _gridCellSize(0)
            End Get
            Set(ByVal Value As Single)
                If Value <= 0 Then Throw New ArgumentException("GridCellWidth can't be <= 0")
                _gridCellSize(0) = Value
            End Set
        End Property

        Public Property GridCellHeight() As Single
            Get
                Return _gridCellSize(1)
            End Get
            Set(ByVal Value As Single)
                If Value <= 0 Then Throw New ArgumentException("GridCellHeight can't be <= 0")
                _gridCellSize(1) = Value
            End Set
        End Property

        Public Property GridOrigin() As GCadPoint
            Get
                ' Returns a copy, so callers cannot move the stored origin.
                Return _gridOrigin.Clone()
            End Get
            Set(ByVal Value As GCadPoint)
                Throw New NotImplementedException("Grid origin point not implemented yet")
            End Set
        End Property

        Public Property DotSize() As Single
            Get
                Return _dotSize
            End Get
            Set(ByVal Value As Single)
                If Value <= 0 Then Throw New ArgumentException("DotsSize can't be <= 0")
                _dotSize = Value
            End Set
        End Property

        Public Property GridAspect() As GridAspects
            Get
                Return _gridAspect
            End Get
            Set(ByVal Value As GridAspects)
                _gridAspect = Value
            End Set
        End Property

        Public Property GridColor() As Color
            Get
                Return _gridColor
            End Get
            Set(ByVal Value As Color)
                _gridColor = Value
            End Set
        End Property

        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' The cell-size array is copied so that the two grids never share one array.
            ' _gridCapValue has no public property and is carried over only here.
            Clone = New GCadGrid With {._gridCellSize = CType(_gridCellSize.Clone(), Single()),
                .DinamicHalvin = DinamicHalvin,
                ._gridOrigin = _gridOrigin, ._dotSize = _dotSize,
                ._gridCapValue = _gridCapValue, ._gridAspect = _gridAspect,
                ._gridColor = _gridColor}
        End Function

        Public Property DinamicHalvin As Boolean

        Private _gridCellSize() As Single = {30.0, 30.0}
        Private _gridOrigin As GCadPoint = New GCadPoint(0.0, 0.0, 0.0)
        Private _dotSize As Single = 3
        Private ReadOnly CAD As DirectCAD
        Private _gridAspect As GridAspects = GridAspects.LINES
        Private _gridColor As Color = Color.DarkOrange
        Private bx As Box
        ''' <summary>
        ''' The target number of cells across the viewport used by DinamicHalvin.
        ''' </summary>
        Private _gridCapValue As Integer = 20
    End Class


#End Region
#Region "Layer"
    ''' <summary>
    ''' Rappresenta un layer di un disegno come visualizzato in un gestore di layer
    ''' </summary>
    <Serializable>
    Public Class GCadLayer
        Implements ICloneable

        ''' <summary>
        ''' A per-instance counter that is advanced by NextID.
        ''' </summary>
        Protected Friend _CountID As Integer = 0
        Private _ID As Integer

        ''' <summary>
        ''' Holds the ARGB value of the colour. The Color getter narrows it back to Int32, which
        ''' always fits because the setter stores the result of ToArgb.
        ''' </summary>
        Private _color As Long = 0

        Public Property LayerName As String
        Public Property Visible As Boolean

        ''' <summary>
        ''' Layer color
        ''' </summary>
        Public Property Color() As Color
            Get
                Return System.Drawing.Color.FromArgb(CType(_color, Int32))
            End Get
            Set(ByVal Value As Color)


                _color = Value.ToArgb()
                ' Raised on every set, even when the colour does not change.
                RaiseEvent ColorChanged(Me, EventArgs.Empty)

            End Set
        End Property

        Public Delegate Sub ColorChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' Raised when layer's color is changed
        ''' </summary>
        Public Event ColorChanged As ColorChangedEventHandler

        Public ReadOnly Property AcadColor As Int64
            Get
                Return _AcadColor
            End Get
        End Property

        ''' <summary>
        ''' Friend, so code in the same assembly can assign it while AcadColor exposes it as
        ''' read-only.
        ''' </summary>
        Friend _AcadColor As Int64

        Public Sub New(ByVal LayerName As String)
            _ID = NextID()
            Me._LayerName = LayerName
            ' New layers start out visible.
            Me._Visible = True
        End Sub
        ''' <summary>
        ''' Increments this instance's counter and returns the new value.
        ''' </summary>
        Protected Friend Function NextID() As Integer

            _CountID += 1
            NextID = _CountID

        End Function

        Public Function Clone() As Object Implements System.ICloneable.Clone

            ' Setting Color raises ColorChanged on the new layer, but no handler can be attached
            ' yet. The _ID from the constructor is replaced, so the clone keeps the source's
            ' identity and AcadColor.
            Clone = New GCadLayer(Me._LayerName) With {.Color = Me.Color, .Visible = Me.Visible,
                ._ID = Me._ID, ._AcadColor = Me.AcadColor}

        End Function

    End Class
#End Region
End Namespace
