''' <summary>
''' Carries four public fields that the constructor sets once from its arguments; Me. tells the
''' AggiornamentoScadeIl field from its same-named parameter, and no value is checked or changed
''' here.
''' </summary>
Public Class CheckVersionEventArgs
    Inherits EventArgs

    Public Aggiornabile As Boolean
    Public VersioneAggiornamento As String
    Public UrlDownload As String
    Public AggiornamentoScadeIl As DateTime

    Public Sub New(ByVal aggiornabile As Boolean, _
                   ByVal versioneAggiornamento As String, _
                   ByVal urlDownload As String, _
                   ByVal AggiornamentoScadeIl As DateTime)
        Me.Aggiornabile = aggiornabile
        Me.UrlDownload = urlDownload
        Me.VersioneAggiornamento = versioneAggiornamento
        Me.AggiornamentoScadeIl = AggiornamentoScadeIl
    End Sub

End Class
