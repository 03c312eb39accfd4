''' <summary>
''' Provides a growable integer list, node classes whose fields can link into a weighted binary
''' tree, and two shared lookup functions that translate a few fixed inputs to fixed outputs. The
''' list stores values in an array that starts with sixteen slots and doubles when full.
''' </summary>
Friend Class IntList
    Private items As Integer()
    Private itemCount As Integer
    Public ReadOnly Property Count() As Integer
        Get
            Return Me.itemCount
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal index As Integer) As Integer
        Get
            Return Me.items(index)
        End Get
    End Property
    Public Sub New()
        Me.items = New Integer(15) {}
    End Sub
    Public Function Add(ByVal value As Integer) As Integer
        ' A full array is replaced by one twice as large, e.g. 16 slots become 32, with existing
        ' items copied over first.
        If Me.itemCount = Me.items.Length Then
            Dim newItems As Integer() = New Integer(Me.itemCount * 2 - 1) {}

            Array.Copy(Me.items, 0, newItems, 0, Me.itemCount)

            Me.items = newItems
        End If

        Me.items(Me.itemCount) = value

        Me.itemCount += 1
        ' Returns the zero-based index the value was stored at.
        Return Me.itemCount - 1
    End Function
    Public Function ToArray() As Integer()
        ' With Count zero the upper bound is -1, giving an empty array.
        Dim result As Integer() = New Integer(Me.itemCount - 1) {}

        Array.Copy(Me.items, 0, result, 0, Me.itemCount)

        Return result
    End Function
    ''' <summary>
    ''' Five listed inputs map to fixed codes; any other input returns -1.
    ''' </summary>
    Friend Shared Function MapSymbolCode(ByVal value As Integer) As Integer
        Dim code As Integer = value

        Select Case code
            Case 179
                Return 126
            Case 180
                Return 21
            Case 183
                Return 118
            Case 171
                Return 24
            Case 172
                Return -27
        End Select

        Return -1
    End Function
End Class

Friend NotInheritable Class TreeNode
    Friend IsLeaf As Boolean
    Friend Weight As UShort
    Friend Left As TreeNode
    Friend Right As TreeNode
    Public Sub New()
    End Sub
End Class

Friend NotInheritable Class HuffmanTree
    Friend Left As TreeNode
    Friend Right As TreeNode
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Eight listed inputs map to fixed codes; any other input returns -1.
    ''' </summary>
    Friend Shared Function MapLengthCode(ByVal value As Integer) As Integer
        Dim code As Integer = value

        Select Case code
            Case 101
                Return -54
            Case 102
                Return 5
            Case 103
                Return 4
            Case 104
                Return 8
            Case 107
                Return -59
            Case 108
                Return 2
            Case 109
                Return 13
            Case 110
                Return -5
        End Select

        Return -1
    End Function
End Class
