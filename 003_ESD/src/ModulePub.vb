' Small numeric helpers: degree-to-radian conversion, absolute value, swapping two references and
' lenient text-to-number parsing.
Imports System.Math

Module ModulePub

    Public Function ToRadians(ByVal value As Single) As Single
        Return CSng(value * Math.PI / 180.0)
    End Function

    Public Function Abs(ByVal value As Single) As Single
        Return Math.Abs(value)
    End Function

    Public Sub Swap(ByRef first As Object, ByRef second As Object)

        Dim temp As Object = second
        second = first
        first = temp

    End Sub

    ''' <summary>
    ''' Commas become dots and parsing uses the invariant culture, so "3,5" and "3.5" both give 3.5;
    ''' Nothing, empty or unparsable text such as "1,234.5" gives 0.
    ''' </summary>
    Public Function ValR(ByVal text As String) As Single

        Try

            If text Is Nothing Then Return 0.0F
            If text.Length = 0 Then Return 0.0F

            Return CSng(Double.Parse(text.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture))

        Catch

            Return 0.0F

        End Try

    End Function

End Module
