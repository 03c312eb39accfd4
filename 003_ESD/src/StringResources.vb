' The program hides its own strings behind StringResources.GetString(n); the data of the lookup
' is not in the project. Nothing is decoded: a lookup gives back its number as text.
Friend Module StringResources
    Friend Function GetString(ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Module
