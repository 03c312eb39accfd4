''' <summary>
''' Carries one update check's result to handlers of the complete event: whether an update exists,
''' its version, its download link and the moment it expires.
''' </summary>
Public Class CheckVersionEventArgs
    Inherits EventArgs
    Public Aggiornabile As Boolean
    Public VersioneAggiornamento As String
    Public UrlDownload As String
    Public AggiornamentoScadeIl As DateTime
    Public Sub New(aggiornabile As Boolean, versioneAggiornamento As String, urlDownload As String, AggiornamentoScadeIl As DateTime)
        Me.Aggiornabile = aggiornabile
        Me.VersioneAggiornamento = versioneAggiornamento
        Me.UrlDownload = urlDownload
        Me.AggiornamentoScadeIl = AggiornamentoScadeIl
    End Sub
End Class
