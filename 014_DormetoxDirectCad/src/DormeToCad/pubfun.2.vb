Namespace DormeToCad
Partial Module PubFun

    ''' <summary>
    ''' Mode 0 turns decimal commas into points, any other mode points into commas.
    ''' </summary>
    Public Function ConvStr(ByVal s As String, ByVal mode As Integer) As String
        If mode = 0 Then Return s.Replace(",", ".")
        Return s.Replace(".", ",")
    End Function

    ''' <summary>
    ''' Splits a colour code &amp;HBBGGRR into its red, green and blue parts.
    ''' </summary>
    Public Sub GetRGB(ByVal code As Integer, ByRef r As Short, ByRef g As Short, ByRef b As Short)
        r = CShort(code And &HFF)
        g = CShort((code >> 8) And &HFF)
        b = CShort((code >> 16) And &HFF)
    End Sub

    Public Function Dist3(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double) As Double
        Return Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2 + (z2 - z1) ^ 2)
    End Function

End Module
End Namespace
