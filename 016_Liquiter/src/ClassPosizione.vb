''' <summary>
''' Pairs a short index with a name and holds only that data.
''' </summary>
Class ClassPosizione
    Public indice As Short
    Public Nome As String
End Class
