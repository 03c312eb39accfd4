' Wraps a C1FlexGrid with cell, text and column-width accessors, passing cell colouring and images
' on to Flex_AssegnaColore and Flex_AssegnaRetino.
Imports C1.Win.C1FlexGrid

Public Class Class_Flexgrid
    Dim mfg As C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' Row and column counts are read once at construction; later changes to the grid do not update
    ''' them.
    ''' </summary>
    Public rows, cols, redraw As Integer
    Sub New(f As C1.Win.C1FlexGrid.C1FlexGrid)
        mfg = f
        rows = mfg.Rows.Count
        cols = mfg.Cols.Count

    End Sub

    Public Sub let_Cell(b As Object, r As Integer, c As Integer, r1 As Integer, c1 As Integer, ColE As Integer)
        Flex_AssegnaColore(mfg, r, c, r1, c1, Color.FromArgb(ColE))
    End Sub
    Public Sub let_Cell(b As Object, r As Integer, c As Integer, r1 As Integer, c1 As Integer, img As Image)
        Flex_AssegnaRetino(mfg, r, c, img)

    End Sub

    ''' <summary>
    ''' Column indexes past the last column are ignored silently; rows are not checked.
    ''' </summary>
    Public Sub set_TextMatrix(r As Integer, c As Integer, v As String)
        If c < mfg.Cols.Count Then
            mfg.Item(r, c) = v
        End If
    End Sub
    Public Function get_TextMatrix(r As Integer, c As Integer) As String

        Return mfg.Item(r, c)

    End Function
    Public Sub set_ColWidth(c As Integer, w As Integer)
        If c < mfg.Cols.Count Then
            mfg.Cols(c).Width = w
        End If
    End Sub

End Class
