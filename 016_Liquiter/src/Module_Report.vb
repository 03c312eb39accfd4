' Appends a theory document to the report only when that file exists and the user option for it is
' on, and it records the inclusion.
Imports TXTextControl
Module Module_Report
    Public ReportOpzioniStampaDatigeneraliIncludi As Short
    Public ReportOpzioniStampaTeoriaIncludi As Short
    Public ReportOpzioniStampaStratigrafiaIncludi As Short

    Public ColoreIntestazione1 As Integer
    Public ReportOpzioniStampaTabelleBordi As Short

    Public Sub ReportTeoria(ByRef TXTextControl1 As TextControl, ByRef Autore As Object)
        Dim Indice As Short = 200
        Dim Percorso As String
        StampaF(TXTextControl1, vbCrLf & vbCrLf, False, False, 2, 0)

        Percorso = My.Application.Info.DirectoryPath & "\Report\" & "Semplificati_IT.rtf"
        ' And evaluates both sides, so the file check runs even when the option is off;
        ' TeoriaInclusa stays unchanged when nothing is appended.
        If FileExists(Percorso) And (ReportOpzioniStampaTeoriaIncludi = 1) Then
            TXTextControl1.Append(Percorso, StreamType.RichTextFormat, CType(8, AppendSettings))
            TeoriaInclusa = True
        End If

    End Sub

End Module
