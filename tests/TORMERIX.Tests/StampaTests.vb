Imports TORMERIX
Imports Xunit

Public Class StampaTests

    <Fact>
    Public Sub Anteprima_TheReportIsBuiltWithTheProjectData()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            ReportUtilities.Labels.Client = "Committente Prova"
            ' Only the first value of the second totals group is set.
            ReportUtilities.ProjectInfo.Section.Coefficient16 = 2.5
            ' The sections go in; the licence check of the page header then throws (hidden strings).
            Assert.ThrowsAny(Of Exception)(Sub() p.Finestra.OpenPrintPreview(Nothing, EventArgs.Empty))
            Application.DoEvents()
            Dim testo As String = TextPrinting._printer.getTxTextControl().Text
            Assert.Contains("Committente Prova", testo)
            ' The second totals group, its first label's text.
            Assert.Contains("51985", testo)
            For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot p.Finestra).ToArray()
                f.Close()
            Next
        End Using
    End Sub

End Class
