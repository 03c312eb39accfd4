''' <summary>
''' Number helpers the forms call unqualified, as the other programs of the suite have them.
''' </summary>
Module ModuleUtility

    ''' <summary>
    ''' Commas become dots, then Val reads the leading number: "3,5" gives 3.5, "abc" gives 0.
    ''' </summary>
    Public Function Valr(ByVal value As Object) As Double
        Try
            If value Is Nothing OrElse value Is DBNull.Value Then Return 0
            Return Val(Replace(CType(value, String), ",", "."))
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The value in the given format, for example 0.04321 with "0.000" gives "0.043".
    ''' </summary>
    Public Function FormatValue(ByVal value As Double, ByVal formato As String) As String
        Return value.ToString(formato)
    End Function

End Module
