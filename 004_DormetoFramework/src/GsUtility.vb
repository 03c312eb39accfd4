''' <summary>
''' Formats strings: Parentesi wraps non-empty text in a chosen pair of brackets, and FormatColor
''' writes an integer as an eight-digit hex literal.
''' </summary>
Public Class GsUtility
    Public Shared Function Parentesi(ByRef a As String, Optional ByRef Tipo As String = "(") As String
        Dim b As String
        If Len(a) > 0 Then
            Select Case Tipo
                Case "("
                    b = "(" & a & ")"
                Case "["
                    b = "[" & a & "]"
                Case "{"
                    b = "{" & a & "}"
            End Select
        Else
            b = ""
        End If
        Parentesi = b
    End Function
    Public Shared Function FormatColor(ByRef clr As Integer) As String
        Dim CADEndColor As String, tmp As String
        tmp = Hex(clr)
        ' For 255, Hex gives "FF", padding makes "000000FF", and the result is "  &H000000FF&".
        ' Negative values already yield eight digits.
        If Len(tmp) < 8 Then tmp = StrDup((8 - Len(tmp)), "0") & tmp
        CADEndColor = "  &H" & tmp & "&"
        FormatColor = CADEndColor
    End Function
End Class
