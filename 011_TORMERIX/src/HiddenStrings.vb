' The program hides its own strings behind ResourceStrings.LookupString(n) and the translation
' catalogue ProxyCatalog.dap(n, text); the data of these lookups is not in the project. Nothing is
' decoded: a lookup gives back its number as text, and a catalogue text is the text handed in.

Friend Module ResourceStrings
    Friend Function LookupString(ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Module

Friend Module ProxyCatalog
    Friend Function dap(ByVal id As Integer, ByVal text As String) As String
        Return text
    End Function
End Module
