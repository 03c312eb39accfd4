' The licence files hide their own strings behind ResourceStrings.LookupString(n) (011's numbering),
' StringResources.GetString(n) (003's) and the translation catalogue ProxyCatalog; the data of
' these lookups is not in the project. Nothing is decoded: a lookup gives back its number as text,
' and a catalogue text falls back to the text the caller hands in.

Friend Module ResourceStrings
    Friend Function LookupString(ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Module

Namespace Global.RenbeRel
    Friend Module StringResources
        Friend Function GetString(ByVal id As Integer) As String
            Return CStr(id)
        End Function
    End Module
End Namespace

Friend Module ProxyCatalog

    Friend Declare Function InternetOpenA Lib "wininet" (ByVal sAgent As String, ByVal lAccessType As Integer, ByVal sProxyName As String, ByVal sProxyBypass As String, ByVal lFlags As Integer) As Integer
    Friend Declare Function InternetOpenUrlA Lib "wininet" (ByVal hInternetSession As Integer, ByVal sUrl As String, ByVal sHeaders As String, ByVal lHeadersLength As Integer, ByVal lFlags As Integer, ByVal lContext As Integer) As Integer
    Friend Declare Function InternetCloseHandle Lib "wininet" (ByVal hInet As Integer) As Integer

    ' Text number id of the catalogue.
    Friend Function ResString(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    ' Text number id of the catalogue in the current language, else the given text.
    Friend Function dap(ByVal id As Integer, ByVal text As String) As String
        Return text
    End Function

End Module
