Imports System.IO
Imports ESD
Imports Xunit

Public Class StampaTests

    ''' <summary>
    ''' Recursive flattening of every nested control, each parent before its children, so the text
    ''' control is found at any depth.
    ''' </summary>
    Private Shared Function Testi(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Testi(x)))
    End Function

    <Fact>
    Public Sub Relazione_WritesTheDataAndResultsAndTheDrawingGoesToPreviewClipboardAndDxf()
        Dim dxf As String = Path.Combine(Path.GetTempPath(), "esd-" & Guid.NewGuid().ToString("N") & ".dxf")
        Try
            Using p As New Programma()
                p.ScriviProgetto()
                ' Selecting tab 3 and firing its click runs the checks, which the report needs for
                ' its results.
                p.Scheda(3)
                p.Mdi.RibbonButtonRelazione.PerformClick()
                ' Single fails unless exactly one output window is open.
                Dim output As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType().Name = "FormOutput")
                Dim testo As String = Testi(output).OfType(Of TXTextControl.TextControl).First().Text
                output.Close()
                Assert.Contains("6.00m", testo)
                ' The permeabilities (1e-4 m/s) in exponent form.
                Assert.Contains("1.00E-04m/s", testo)
                ' The report prints the full-reservoir sliding factor with two decimals, the same
                ' as the check box.
                Assert.Contains(p.Progetto.FullReservoirResult.FattoreSicurezzaScorrimentoEta.ToString("0.00"), testo)

                ' The drawing preview is offered on the cross-section tab.
                p.Scheda(2)
                ' Clearing earlier errors makes Assert.Single count only the preview's error.
                p.Errori.Clear()
                p.Clic(p.Mdi.RibbonButtonPreview)
                ' The preview's canvas, as the MDI's, refuses to draw without its component key (014).
                Assert.Equal("DirectCad - Invalid license", Assert.Single(p.Errori).Message)

                ' Copy still puts an image on the clipboard after the preview failed.
                p.Clic(p.Mdi.RibbonButtonCopy)
                Assert.True(Clipboard.ContainsImage())

                p.NomeFile = dxf
                ' RibbonButton4 takes the name from the save dialog; a LINE entity in the file
                ' shows the section was written as DXF.
                p.Clic(p.Mdi.RibbonButton4)
                Assert.Contains("LINE", IO.File.ReadAllText(dxf))
            End Using
        Finally
            IO.File.Delete(dxf)
        End Try
    End Sub

End Class
