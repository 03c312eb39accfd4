' Builds a fillable shape from a base object that must implement IRegionable and combines it with
' further IRegionable objects through a queue of exclude, union and intersect steps. The add
' methods only record steps. Draw replays them in insertion order on a Region taken from the base,
' then fills the result with fillColor on either the print graphics or a Graphics made over the
' CAD bitmap. Vertices, perimeter points and the bounding rectangle all come from the base object,
' so they ignore the queued steps. Clone rebuilds the queue with cloned operands.
Imports System.Drawing.Drawing2D

Namespace DormeToCad.Objects

    <Serializable()> Public Class GCadRegion : Inherits GCadObjBase

        ''' <summary>
        ''' Supplies the starting region and every geometry answer; the constructor guarantees it
        ''' implements IRegionable, which the implicit cast in Draw relies on.
        ''' </summary>
        Private base As GCadObjBase
        ''' <summary>
        ''' Order matters because exclude and union do not commute: base minus A then union A keeps
        ''' A's area, while union A then minus A removes it.
        ''' </summary>
        Private OpList As New LinkedList(Of Operation)
        Public fillColor As Color = Color.Black

        Public Sub New(obj As GCadObjBase)
            MyBase.New(ClassEnum.EnumObjectType.ERegion)

            ' Non-regionable objects are rejected here rather than failing later at the cast in
            ' Draw.
            If TryCast(obj, IRegionable) Is Nothing Then
                Throw New ArgumentException
            End If


            base = obj
            ' The drawing context is taken from the shared PubFun.dcTemp at construction time, not
            ' at draw time.
            CAD = PubFun.dcTemp
        End Sub

        Sub New(obj As GCadObjBase, ByVal fillColor As Color)
            ' Chains to the validating constructor so the IRegionable check also applies to this
            ' overload.
            MyClass.New(obj)
            Me.fillColor = fillColor
        End Sub

        Public Overrides ReadOnly Property Vertex() As GCadPoint()
            Get
                Return base.Vertex
            End Get
        End Property

        Public Overrides ReadOnly Property PerimeterPoits() As GCadPoint()
            Get
                Return base.PerimeterPoits
            End Get
        End Property

        Public Overrides Sub Draw()
            Dim region As IRegionable = base
            ' This region is the accumulator that each queued step modifies in place.
            Dim reg As Region = region.GetRegion

            ' Le operazioni vengono fatte (senza disegnare) in sequenza:

            For Each itemOp As Operation In OpList
                ' The cast cannot fail because exclude, union and intersect accept only
                ' IRegionable objects.
                region = itemOp.GCObj
                Select Case itemOp.Action
                    Case Operation.Actions.EXCLUDE
                        reg.Exclude(region.GetRegion())
                    Case Operation.Actions.UNION
                        reg.Union(region.GetRegion())
                    Case Operation.Actions.INTERSECT
                        reg.Intersect(region.GetRegion())
                    Case Else
                        Throw New NotImplementedException()
                End Select
            Next


            'Disegno finale

            Dim Gr As Graphics
            ' The shared print graphics is used as is; otherwise a fresh Graphics over the bitmap
            ' is created, and only that one is disposed after the fill.
            If CAD.PrintPreview Then
                Gr = CAD.PrintGr
            Else
                Gr = Graphics.FromImage(CAD.BMP)
                Gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
            End If

            Using sb As New SolidBrush(fillColor)
                Gr.FillRegion(sb, reg)
            End Using

            ' Non fare dispose su una print gr!!
            If Not CAD.PrintPreview Then Gr.Dispose()

        End Sub

        Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
        End Sub

        Public Overrides Function Rectangle() As System.Drawing.RectangleF
            Return base.Rectangle
        End Function

        Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
        End Function


        Public Overrides Function Clone() As Object

            ' Deep copy: the base and each operand are cloned, and the steps are re-added through
            ' the public methods in the same order, which runs their IRegionable checks again.
            Dim r As New GCadRegion(CType(base.Clone(), GCadObjBase), Me.fillColor)

            For Each itemOp As Operation In getOperationsList()
                If itemOp.Action = Operation.Actions.EXCLUDE Then
                    r.exclude(itemOp.GCObj.Clone)
                ElseIf itemOp.Action = Operation.Actions.UNION Then
                    r.union(itemOp.GCObj.Clone)
                ElseIf itemOp.Action = Operation.Actions.INTERSECT Then
                    r.intersect(itemOp.GCObj.Clone)
                Else
                    Throw New NotImplementedException
                End If
            Next

            r.Visible = Me.Visible

            Return r
        End Function

        ''' <summary>
        ''' Queues a subtraction; nothing is computed until Draw.
        ''' </summary>
        Public Sub exclude(ByVal obj As GCadObjBase)
            If TryCast(obj, IRegionable) Is Nothing Then
                Throw New ArgumentException
            End If
            OpList.AddLast(New Operation(obj, Operation.Actions.EXCLUDE))
        End Sub

        Public Sub union(ByVal obj As GCadObjBase)
            If TryCast(obj, IRegionable) Is Nothing Then
                Throw New ArgumentException
            End If
            OpList.AddLast(New Operation(obj, Operation.Actions.UNION))
        End Sub


        Public Sub intersect(ByVal obj As GCadObjBase)
            If TryCast(obj, IRegionable) Is Nothing Then
                Throw New ArgumentException
            End If
            OpList.AddLast(New Operation(obj, Operation.Actions.INTERSECT))
        End Sub

        Protected Overrides Function IsFilled() As Boolean
            Throw New System.NotImplementedException
        End Function

        ''' <summary>
        ''' Pairs an operand with its action; being serializable lets the queue serialize with its
        ''' region.
        ''' </summary>
        <Serializable()> Friend Class Operation
            Public ReadOnly Property GCObj As GCadObjBase
            Public ReadOnly Action As Actions

            Public Enum Actions
                EXCLUDE = 0
                UNION = 1
                INTERSECT = 2
            End Enum

            Public Sub New(ByVal obj As GCadObjBase, ByVal action As Actions)
                Me.GCObj = obj
                Me.Action = action
            End Sub

        End Class

        Private Function getOperationsList() As LinkedList(Of Operation)
            Return OpList
        End Function

    End Class
End Namespace
