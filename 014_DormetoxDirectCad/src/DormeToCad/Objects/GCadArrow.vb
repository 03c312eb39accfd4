' Holds an arrow between StartPoint and EndPoint with a model number, size, colour and line width.
' Its bounding box is the span of the two points, and Clone copies the points through
' GCadPoint.Clone and the other fields by value. OnGrip, Vertex and PerimeterPoits return Nothing,
' so callers must handle that.
Namespace DormeToCad.Objects

    <Serializable()>
    Public Class GCadArrow
        Inherits GCadObjBase

        ''' <summary>
        ''' These Friend fields are set directly by code in the same assembly; StartPoint and
        ''' EndPoint start as new points so Rectangle can read them at once.
        ''' </summary>
        Friend StartPoint As New GCadPoint
        Friend EndPoint As New GCadPoint
        Friend ArrowModel As Integer = 0
        Friend ArrowSize As Double = 0
        Friend BorderColor As Color = Color.Black
        Friend Width As Single = 1
        Public Sub New()
            MyBase.New(ClassEnum.EnumObjectType.EArrow)
            CAD = dcTemp
        End Sub


        ''' <summary>
        ''' The result is Nothing whether or not grips are shown.
        ''' </summary>
        Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
            OnGrip = Nothing
            If Not ShowGrips Then Exit Function
        End Function

        ''' <summary>
        ''' The box starts at StartPoint and grows to include EndPoint; start (3,5) and end (1,8)
        ''' give x 1, y 5, width 2 and height 3.
        ''' </summary>
        Public Overrides Function Rectangle() As System.Drawing.RectangleF
            Dim x1 As Single = StartPoint.x
            Dim x2 As Single = x1
            Dim y1 As Single = StartPoint.y
            Dim y2 As Single = y1
            If EndPoint.x < x1 Then x1 = EndPoint.x
            If EndPoint.x > x2 Then x2 = EndPoint.x
            If EndPoint.y < y1 Then y1 = EndPoint.y
            If EndPoint.y > y2 Then y2 = EndPoint.y
            ' The box is built as a RectangleF, so the coordinates keep their fractions, for
            ' example 1.6 stays 1.6.
            Return New System.Drawing.RectangleF(x1, y1, Math.Abs(x2 - x1), Math.Abs(y2 - y1))
        End Function

        Public Overrides Sub Draw()
            Throw New Exception("Not yet implemented")
        End Sub

        Protected Overrides Function IsFilled() As Boolean
            Return False
        End Function

        Public Overrides Function Clone() As Object

            Dim arrow As New GCadArrow
            ' The points are cloned, so moving the copy leaves the source arrow in place.
            arrow.StartPoint = CType(StartPoint.Clone(), GCadPoint)
            arrow.EndPoint = CType(EndPoint.Clone(), GCadPoint)
            arrow.ArrowModel = ArrowModel
            arrow.ArrowSize = ArrowSize
            arrow.BorderColor = BorderColor
            arrow.Width = Width
            arrow.LayerName = LayerName
            arrow.Visible = Visible
            Return arrow
        End Function

        Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
        End Sub

        Public Overrides ReadOnly Property Vertex As GCadPoint()
            Get
                Return Nothing
            End Get
        End Property


        Public Overrides ReadOnly Property PerimeterPoits As GCadPoint()

            Get
                Return Nothing
            End Get
        End Property

    End Class

End Namespace
