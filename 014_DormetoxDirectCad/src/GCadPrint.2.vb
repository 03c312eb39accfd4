Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.PrintValues

Partial Public Class GCadPrint

    ''' <summary>
    ''' Print preview of the document with the form's default settings in the given language
    ''' (IT, ES, RO, otherwise English).
    ''' </summary>
    Public Sub New(e As DirectCAD, language As String)
        Me.New(e, New GCadPrintSettings(language, DrawMeasureUnits.METERS, 100.0F, 100.0F, DrawingPosition.CENTER, 1, 1))
    End Sub

End Class
