''' <summary>
''' Exposes a C1FlexGrid's Item indexer as a TextMatrix(row, col) string property.
''' cReferenceFlexGrid must be assigned first.
''' </summary>
Public Class cFromVSFlexToC1Flex
    Public cReferenceFlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Property TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
        Set(ByVal pVal As String)
            cReferenceFlexGrid.Item(row, col) = pVal
        End Set
        Get
            Return cReferenceFlexGrid.Item(row, col)
        End Get


    End Property


End Class
