' Finds the topmost visible entity under a screen point, rotates or moves every entity whose grips
' are shown, drags a single handle of one entity, samples Bezier and spline curves into point
' arrays, and creates arcs and arrows. Most methods share `_ListaOggetti`, which keeps entities in
' the order they were added. Hit-testing walks a filtered copy of it in reverse, so the most
' recently added entity wins. The two drawing helpers send each new shape to one of three places,
' decided by `UseBuffer`, `mZoomCaptureExtents`, `DrawMode` and `WriteDXF`: the buffer list, the
' DXF writer `mDXF`, or the screen.
Imports System.Drawing
Imports System.Windows.Forms
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum

Namespace DormeToCad
    Partial Public Class DirectCAD

        ' Disegno su file DXF
        ' Grafica

        ' Fattore di qualità delle curve di Bezier

        Public Function GetEntityFromPoint(ByVal x As Integer, ByVal y As Integer, Optional ByVal type As EnumObjectType = EnumObjectType.EArc) As GCadObjBase
            ' `xp` and `yp` hold the click position after conversion by `xPixToPt` and `yPixToPt`.
            ' `IsInside` is tested against these converted values, not the raw pixels.
            Dim xp, yp As Single
            Dim objToCheck As New List(Of GCadObjBase)
            Dim zoom As Single
            Dim z As Single = x
            ' The converted x goes through `zoom` into `xp`. The pixel value in `x` is not read
            ' again after this.
            zoom = CSng(xPixToPt(z))
            x = CInt(z)
            xp = zoom
            yp = CSng(yPixToPt(y))
            ' `EArc` is both the default and a wildcard. With it, every visible entity is a
            ' candidate whatever its type. Any other value keeps only entities of exactly that
            ' type, so passing `ELine` ignores arcs as well as everything else.
            If type = EnumObjectType.EArc Then
                For Each currentEntity As GCadObjBase In _ListaOggetti
                    Dim isOk As Boolean = False
                    ' An entity with no layer name always counts as visible.
                    If String.IsNullOrEmpty(currentEntity.LayerName) Then
                        isOk = True
                    End If
                    If Not isOk Then
                        ' The first layer with a matching name decides visibility. A name that
                        ' matches no layer in `_Layers` counts as visible, not hidden.
                        Dim myLayer = _Layers.Where(Function(la) la.LayerName = currentEntity.LayerName).FirstOrDefault
                        If myLayer Is Nothing Then
                            isOk = True
                        Else
                            isOk = myLayer.Visible
                        End If
                    End If
                    If isOk Then
                        objToCheck.Add(currentEntity)
                    End If
                Next

            Else

                For Each currentEntity In _ListaOggetti
                    Dim isOk As Boolean = False
                    If String.IsNullOrEmpty(currentEntity.LayerName) Then
                        isOk = True
                    End If
                    If Not isOk Then
                        Dim myLayer = _Layers.Where(Function(la) la.LayerName = currentEntity.LayerName).FirstOrDefault
                        If myLayer Is Nothing Then
                            isOk = True
                        Else
                            isOk = myLayer.Visible
                        End If
                    End If
                    If isOk Then
                        ' Type filtering runs only after the visibility check has passed, so
                        ' hidden entities of the right type are still skipped.
                        isOk = (currentEntity.Type = type)
                    End If
                    If isOk Then
                        objToCheck.Add(currentEntity)
                    End If
                Next
            End If

            ' Only the candidate copy is reversed, so `_ListaOggetti` keeps its order. If
            ' overlapping lines A then B were added, B is tested first and returned.
            objToCheck.Reverse()

            For Each currentEntity As GCadObjBase In objToCheck

                ' The first candidate containing the point ends the search, and no nearer-distance
                ' comparison is made.
                If currentEntity.IsInside(xp, yp) Then
                    Return currentEntity
                End If
            Next

            ' This is reached when the list is empty, when no entity passes the filters, or when
            ' none contains the point.
            Return Nothing
        End Function

        ''' <summary>
        ''' The live list itself is returned. Adding, removing or reordering through it changes what
        ''' is drawn and the hit-test order used by `GetEntityFromPoint`.
        ''' </summary>
        Public ReadOnly Property Entities As List(Of GCadObjBase)
            Get
                Return _ListaOggetti
            End Get
        End Property

        'Rotazione di tutti i punti selezionati 
        Public Sub Rotate(ByVal Angle As Single)
            Dim Coord As Coord
            ' `ShowGrips` is the selection marker: only entities with grips shown are changed.
            ' Each stored point goes through `MathModule.Ruota` with the same `Angle`. Arcs and
            ' circles move only their centre, and their radius and angles are unchanged.
            For Each sh As GCadObjBase In _ListaOggetti
                If sh.ShowGrips Then
                    Select Case sh.Type
                        Case EnumObjectType.EArc
                            With CType(sh, GCadArc)
                                Coord.x = .Center.x
                                Coord.y = .Center.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .Center.x = CSng(Coord.x)
                                .Center.y = CSng(Coord.y)
                            End With
                        Case EnumObjectType.EArrow
                            With CType(sh, GCadArrow)
                                Coord.x = .StartPoint.x
                                Coord.y = .StartPoint.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .StartPoint.x = CSng(Coord.x)
                                .StartPoint.y = CSng(Coord.y)

                                Coord.x = .EndPoint.x
                                Coord.y = .EndPoint.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .EndPoint.x = CSng(Coord.x)
                                .EndPoint.y = CSng(Coord.y)
                            End With
                        Case EnumObjectType.ECircle
                            With CType(sh, GCadCircle)
                                Coord.x = .Center.x
                                Coord.y = .Center.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .Center.x = CSng(Coord.x)
                                .Center.y = CSng(Coord.y)
                            End With
                        Case EnumObjectType.EDim
                            With CType(sh, GCadDim)
                                Coord.x = .P0.x
                                Coord.y = .P0.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .P0.x = CSng(Coord.x)
                                .P0.y = CSng(Coord.y)

                                Coord.x = .P1.x
                                Coord.y = .P1.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .P1.x = CSng(Coord.x)
                                .P1.y = CSng(Coord.y)
                            End With
                        Case EnumObjectType.ELine
                            With CType(sh, GCadLine)
                                Coord.x = .P0.x
                                Coord.y = .P0.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .P0.x = CSng(Coord.x)
                                .P0.y = CSng(Coord.y)

                                Coord.x = .P1.x
                                Coord.y = .P1.y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .P1.x = CSng(Coord.x)
                                .P1.y = CSng(Coord.y)
                            End With
                        Case EnumObjectType.EPoint
                            With CType(sh, GCadPoint)
                                Coord.x = .x
                                Coord.y = .y
                                Coord = MathModule.Ruota(Coord, Angle)
                                .x = CSng(Coord.x)
                                .y = CSng(Coord.y)
                            End With
                        Case EnumObjectType.EPolygon
                            With CType(sh, GCadPoligon)
                                ' Every vertex is rotated, including a closing vertex that
                                ' duplicates the first, so a closed outline stays closed.
                                For I As Integer = 0 To .Vertici.Length - 1
                                    Coord.x = .Vertici(I).x
                                    Coord.y = .Vertici(I).y
                                    Coord = MathModule.Ruota(Coord, Angle)
                                    .Vertici(I).x = CSng(Coord.x)
                                    .Vertici(I).y = CSng(Coord.y)
                                Next
                            End With
                        Case EnumObjectType.ERectangle
                            With CType(sh, GCadRectangle)
                                Coord.x = .InsertPoint.x
                                Coord.y = .InsertPoint.y
                                ' The rectangle's `Angle` is replaced by the argument rather than
                                ' added to. Its insertion point is rotated, and its width and
                                ' height are left as they are.
                                .Angle = Angle
                                Coord = MathModule.Ruota(Coord, Angle)
                                .InsertPoint.x = CSng(Coord.x)
                                .InsertPoint.y = CSng(Coord.y)
                            End With
                        Case EnumObjectType.EText
                            With CType(sh, GCadText)
                                ' Text only has its `Angle` replaced. Its insertion point is not
                                ' moved by this method.
                                .Angle = Angle
                            End With
                    End Select
                End If
            Next

        End Sub
        'Traslazione di tutti i punti selezionati 
        Public Sub Traslate(ByVal DX As Double, ByVal DY As Double)
            ' `DX` and `DY` are relative offsets added to every stored point of each entity with
            ' grips shown. For example, with `DX` = 5 and `DY` = -2, a line (0,0)-(10,0) becomes
            ' (5,-2)-(15,-2).
            For Each sh As GCadObjBase In _ListaOggetti
                If sh.ShowGrips Then
                    Select Case sh.Type
                        Case EnumObjectType.EArc
                            CType(sh, GCadArc).Center.x += DX
                            CType(sh, GCadArc).Center.y += DY
                        Case EnumObjectType.EArrow
                            CType(sh, GCadArrow).StartPoint.x += DX
                            CType(sh, GCadArrow).StartPoint.y += DY
                            CType(sh, GCadArrow).EndPoint.x += DX
                            CType(sh, GCadArrow).EndPoint.y += DY
                        Case EnumObjectType.ECircle
                            CType(sh, GCadCircle).Center.x += DX
                            CType(sh, GCadCircle).Center.y += DY
                        Case EnumObjectType.EDim
                            CType(sh, GCadDim).P0.x += DX
                            CType(sh, GCadDim).P0.y += DY
                            CType(sh, GCadDim).P1.x += DX
                            CType(sh, GCadDim).P1.y += DY
                        Case EnumObjectType.ELine
                            CType(sh, GCadLine).P0.x += DX
                            CType(sh, GCadLine).P0.y += DY
                            CType(sh, GCadLine).P1.x += DX
                            CType(sh, GCadLine).P1.y += DY
                        Case EnumObjectType.EPoint
                            CType(sh, GCadPoint).x += DX
                            CType(sh, GCadPoint).y += DY
                        Case EnumObjectType.EPolygon
                            With CType(sh, GCadPoligon)
                                For I As Integer = 0 To .Vertici.Length - 1
                                    .Vertici(I).x += DX
                                    .Vertici(I).y += DY
                                Next
                            End With
                        Case EnumObjectType.ERectangle
                            ' A rectangle is moved through its insertion point alone, because its
                            ' size is held as width and height.
                            CType(sh, GCadRectangle).InsertPoint.x += DX
                            CType(sh, GCadRectangle).InsertPoint.y += DY
                        Case EnumObjectType.EText
                            CType(sh, GCadText).InsertPoint.x += CSng(DX)
                            CType(sh, GCadText).InsertPoint.y += CSng(DY)
                    End Select
                End If
            Next

        End Sub
        'traslazione del vertice indicato
        Public Sub TraslateVert(ByVal DX As Double, ByVal DY As Double, ByVal ID As Integer, ByVal iv As Integer)
            Dim Shel As GCadObjBase
            Dim w As Double
            Dim h As Double
            ' Here `DX` and `DY` are absolute target coordinates, not offsets: each case assigns
            ' them directly. `iv` picks which handle of the entity identified by `ID` is moved,
            ' and nothing changes unless the entity shows grips.
            Shel = GetEntityByID(ID)
            If Shel.ShowGrips Then
                Select Case Shel.Type
                    Case EnumObjectType.EArc
                        With CType(Shel, GCadArc)
                            .Center.x = CSng(DX)
                            .Center.y = CSng(DY)
                        End With
                    Case EnumObjectType.EArrow
                        With CType(Shel, GCadArrow)
                            ' For arrows, handle 0 is the start point and any other value is the
                            ' end point.
                            If iv = 0 Then
                                .StartPoint.x = CSng(DX)
                                .StartPoint.y = CSng(DY)
                            Else
                                .EndPoint.x = CSng(DX)
                                .EndPoint.y = CSng(DY)
                            End If
                        End With
                    Case EnumObjectType.ECircle
                        With CType(Shel, GCadCircle)
                            .Center.x = CSng(DX)
                            .Center.y = CSng(DY)
                        End With
                    Case EnumObjectType.EDim
                        With CType(Shel, GCadDim)
                            ' Dimensions are numbered differently from lines and arrows. Handle 1
                            ' is `P0`, and every other value, including 0, moves `P1`.
                            If iv = 1 Then
                                .P0.x = CSng(DX)
                                .P0.y = CSng(DY)
                            Else
                                .P1.x = CSng(DX)
                                .P1.y = CSng(DY)
                            End If
                        End With
                    Case EnumObjectType.ELine
                        With CType(Shel, GCadLine)
                            If iv = 0 Then
                                .P0.x = CSng(DX)
                                .P0.y = CSng(DY)
                            Else
                                .P1.x = CSng(DX)
                                .P1.y = CSng(DY)
                            End If
                        End With
                    Case EnumObjectType.EPoint
                        With CType(Shel, GCadPoint)
                            .x = CSng(DX)
                            .y = CSng(DY)
                        End With
                    Case EnumObjectType.EPolygon
                        With CType(Shel, GCadPoligon)
                            ' `iv` must be a valid index into `Vertici`. Otherwise an
                            ' `IndexOutOfRangeException` is thrown.
                            .Vertici(iv).x = CSng(DX)
                            .Vertici(iv).y = CSng(DY)
                            ' A polygon that is neither Bezier nor polyline keeps its first and
                            ' last vertices equal, so dragging either end also moves the other.
                            ' With five vertices and `iv` = 4, `Vertici(0)` is written too.
                            If Not .IsBezier AndAlso .IsPolyLine = False Then
                                If iv = .Vertici.Length - 1 Then
                                    .Vertici(0).x = CSng(DX)
                                    .Vertici(0).y = CSng(DY)
                                End If
                                If iv = 0 Then
                                    .Vertici(.Vertici.Length - 1).x = CSng(DX)
                                    .Vertici(.Vertici.Length - 1).y = CSng(DY)
                                End If
                            End If
                        End With
                    Case EnumObjectType.ERectangle
                        ' Rectangle handles work as follows. 0 moves the insertion point and keeps
                        ' the size. 1 sets `Width`, 2 sets `Height`, and 3 sets both, each from
                        ' the distance to the insertion point. Other values change nothing.
                        If iv = 0 Then
                            With CType(Shel, GCadRectangle)
                                .InsertPoint.x = CSng(DX)
                                .InsertPoint.y = CSng(DY)
                            End With
                        End If
                        If iv = 1 Then
                            ' `Math.Abs` keeps the size positive when the handle is dragged past
                            ' the insertion point. With insertion x = 10 and `DX` = 4, the width
                            ' becomes 6.
                            w = Math.Abs(CType(Shel, GCadRectangle).InsertPoint.x - DX)
                            CType(Shel, GCadRectangle).Width = CSng(w)
                        End If
                        If iv = 2 Then
                            h = Math.Abs(CType(Shel, GCadRectangle).InsertPoint.y - DY)
                            CType(Shel, GCadRectangle).Height = CSng(h)
                        End If
                        If iv = 3 Then
                            w = Math.Abs(CType(Shel, GCadRectangle).InsertPoint.x - DX)
                            h = Math.Abs(CType(Shel, GCadRectangle).InsertPoint.y - DY)
                            CType(Shel, GCadRectangle).Width = CSng(w)
                            CType(Shel, GCadRectangle).Height = CSng(h)
                        End If
                    Case EnumObjectType.EText
                        With CType(Shel, GCadText)
                            .InsertPoint.x = CSng(DX)
                            .InsertPoint.y = CSng(DY)
                        End With
                End Select
            End If
        End Sub
        Public Function UT_Fmt(ByVal v As Double, ByVal dec As Integer) As String
            ' Thin wrapper that always passes 1 as the third argument of `PubFun.Fmt`.
            Return PubFun.Fmt(v, dec, 1)
        End Function
        Public Function GetBezier(ByVal pp() As Dormeto.xDirectCad.DormeToCad.Objects.GCadPoint, ByVal BezierType As Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum.EnumBezierType) As Dormeto.xDirectCad.DormeToCad.Objects.GCadPoint()
            Dim p(), ppp() As Coord
            Dim Count As Integer
            Dim B As Box
            Dim qy As Double
            Dim i As Integer
            Dim ppr() As Dormeto.xDirectCad.DormeToCad.Objects.GCadPoint
            Try
                ' The `NetFramework` curve type raises a plain `Exception`. The `Catch` below
                ' handles only `ArgumentException`, so this exception reaches the caller.
                If (BezierType = EnumBezierType.NetFramework) Then
                    Throw New Exception("Non è possibile utilizzare il tipo di Bezier NetFramework in qesto contesto (GetBezier)")
                End If
                Count = pp.Length

                ReDim p(Count - 1)
                For i = 0 To Count - 1
                    ' A `Nothing` entry leaves the matching `Coord` at its default value, and that
                    ' value still takes part in the curve.
                    If pp(i) IsNot Nothing Then p(i) = GCadPointToCoord(pp(i))
                Next



                B.Init()
                For i = 1 To UBound(p)
                    B.Min.x = MathModule.Min(p(i).x, B.Min.x)
                    B.Min.y = MathModule.Min(p(i).y, B.Min.y)
                    B.Max.x = MathModule.Max(p(i).x, B.Max.x)
                    B.Max.y = MathModule.Max(p(i).y, B.Max.y)
                Next

                qy = B.Max.y - B.Min.y
                ' `ReDim` to an upper bound gives `Count * BezierQuality + 1` slots. For 4 control
                ' points and quality 10, that is 41 samples, indexed 0 to 40.
                ReDim ppp(Count * BezierQuality)

                Select Case BezierType
                    Case EnumBezierType.T_Spline
                        ' `T_Spline` and `B_Spline` receive the last index of `p` (`Count - 1`)
                        ' rather than the count. The other routines take only the arrays.
                        MathModule.T_Spline(p, UBound(p), ppp)
                    Case EnumBezierType.C_Spline
                        MathModule.C_Spline(p, ppp)
                    Case EnumBezierType.BezierA
                        MathModule.BezierA(p, ppp)
                    Case EnumBezierType.BezierP
                        MathModule.BezierP(p, ppp)
                    Case EnumBezierType.B_Spline
                        MathModule.B_Spline(p, UBound(p), ppp)
                End Select
                ' The final buffer slot is dropped, so 41 samples yield 40 points. An unmatched
                ' curve type leaves `ppp` at default coordinates, which are still converted.
                ReDim ppr(ppp.Length - 2)
                For i = 0 To ppp.Length - 2
                    ppr(i) = New Dormeto.xDirectCad.DormeToCad.Objects.GCadPoint
                    ppr(i) = CoordToGCadPoint(ppp(i))
                Next
                Return ppr
            Catch e As ArgumentException
                ' After an `ArgumentException` is logged, the function falls through and returns
                ' `Nothing`. Callers must handle a missing array.
                PubFun.Logger.Err(e.Message)
            End Try

        End Function
        ''' <summary>
        ''' Samples `BezierA` over `p` into 101 points, then finds the first segment whose x-range
        ''' strictly contains `x`. The y value comes from where that segment meets a vertical line
        ''' at `x`.
        ''' </summary>
        Public Function GetBezierY(ByVal p() As Coord, ByVal x As Double) As Double
            Dim i As Integer
            Dim p1, p2, pr() As Coord
            Dim R As Coord

            Dim B As Box

            B.Init()
            ' The box starts from index 1 after `Init`, and its y-extent gives the vertical probe
            ' line its length.
            For i = 1 To UBound(p)
                B.Min.x = MathModule.Min(p(i).x, B.Min.x)
                B.Min.y = MathModule.Min(p(i).y, B.Min.y)
                B.Max.x = MathModule.Max(p(i).x, B.Max.x)
                B.Max.y = MathModule.Max(p(i).y, B.Max.y)
            Next

            ReDim pr(100)
            MathModule.BezierA(p, pr)
            ' Writes the samples to the console as assignment statements. For i = 0 it prints
            ' `pr(0)`, and for later i it prints `pr(i + 1)` under the label i. So i = 1 prints
            ' `pr(2)` as `p(1)`.
            Console.WriteLine("Dim p(101) as Coord")
            For i = 0 To UBound(pr) - 1
                p1 = pr(i)
                p2 = pr(i + 1)
                If i = 0 Then
                    Console.WriteLine("p(" & i & ").x = " & p1.x)
                    Console.WriteLine("p(" & i & ").y = " & p1.y)
                Else
                    Console.WriteLine("p(" & i & ").x = " & p2.x)
                    Console.WriteLine("p(" & i & ").y = " & p2.y)
                End If
            Next
            For i = 0 To UBound(pr) - 1
                p1 = pr(i)
                p2 = pr(i + 1)
                ' Both comparisons are strict. An `x` exactly equal to a sample's x, or lying
                ' outside the sampled range, matches no segment.
                If p1.x < x AndAlso p2.x > x Then
                    Dim interS As Boolean
                    interS = MathModule.LINE_INTERSECTION(p1.x, p1.y, p2.x, p2.y, x, B.Min.y, x, B.Max.y, R.x, R.y)
                    ' `R` is filled through the last two arguments of `LINE_INTERSECTION`, and
                    ' `R.y` is returned whatever the returned flag says.
                    Return R.y
                End If
            Next
            ' -1 is returned when no segment brackets `x`.
            Return -1
        End Function

        Public Sub RecomputeSelectionExtents(ByVal Gr As System.Drawing.Graphics)
        End Sub

        Public Function dwArc(ByVal x1 As Single, ByVal y1 As Single, ByVal Radius As Double, ByVal sAn As Single, ByVal eAn As Single, ByVal Color As System.Drawing.Color) As GCadArc
            'Disegna un arco
            If (Not Enabled OrElse Not mbInit) Then Return Nothing
            Dim s As GCadArc
            s = New GCadArc
            With s
                .Center.x = x1
                .Center.y = y1
                .Radius = CSng(Radius)
                .StartAngle = sAn
                ' 360 is added until the end angle reaches the start, so the sweep is never
                ' negative. With start 300 and end 30, the end becomes 390 and the sweep 90. Equal
                ' angles give a zero sweep.
                Do While eAn < sAn
                    eAn += 360
                Loop
                .SweepAngle = eAn - sAn

                .BorderColor = Color
                .BorderWidth = mDrawWidth
                ' Buffering (`UseBuffer` or zoom-extent capture) outside `DrawMode` only appends
                ' the arc to `_ListaOggetti`, where it becomes the first hit-test candidate.
                ' Otherwise `WriteDXF` sends it to `mDXF`. Failing both, it is drawn at once.
                If (UseBuffer OrElse mZoomCaptureExtents) AndAlso Not DrawMode Then
                    _ListaOggetti.Add(s)
                ElseIf WriteDXF Then
                    .ToDXT(mDXF)
                Else
                    .Draw()
                    If Not DrawMode Then
                        ' `PaintComplete` is raised with `BMP` after an immediate draw, but only
                        ' outside `DrawMode`.
                        RaiseEvent PaintComplete(Me, BMP)
                    End If
                End If
            End With
            Return s

        End Function

        ''' <summary>
        ''' Follows the same three-way routing as `dwArc`, but has no `Enabled` or `mbInit` guard.
        ''' The arguments are `ByRef` but are only read. The line thickness goes to `Width`, not
        ''' `BorderWidth`.
        ''' </summary>
        Public Function dwArrow(ByRef px1 As Double, ByRef py1 As Double, ByRef px2 As Double, ByRef py2 As Double, ByRef ArrowModel As Integer, ByRef ArrowSize As Double, ByRef Color As System.Drawing.Color) As GCadArrow
            'Disegna una freccia
            Dim fre As GCadArrow
            fre = New GCadArrow
            With fre
                .StartPoint.x = CSng(px1)
                .StartPoint.y = CSng(py1)
                .EndPoint.x = CSng(px2)
                .EndPoint.y = CSng(py2)
                .ArrowModel = ArrowModel
                .ArrowSize = ArrowSize
                .BorderColor = Color
                .Width = mDrawWidth
                If (UseBuffer OrElse mZoomCaptureExtents) AndAlso Not DrawMode Then
                    ' A buffered arrow is appended last, so `GetEntityFromPoint` tests it before
                    ' all earlier entities.
                    _ListaOggetti.Add(fre) 'disegno sul buffer grafico
                ElseIf WriteDXF Then
                    fre.ToDXT(mDXF)
                Else
                    fre.Draw()
                    If Not DrawMode Then
                        RaiseEvent PaintComplete(Me, BMP)
                    End If
                End If

            End With
            ' The new arrow is returned on every path, including the buffered and DXF ones, where
            ' it has not yet been drawn on screen.
            Return fre
        End Function
    End Class


End Namespace
