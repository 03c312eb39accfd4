Imports System.IO
Imports ESD
Imports Xunit

Public Class ProgettoTests

    <Fact>
    Public Sub Salva_ThenOpenGivesBackTheProjectAndClosingAsksToSave()
        Dim file As String = Path.Combine(Path.GetTempPath(), "esd-" & Guid.NewGuid().ToString("N") & ClassProgetto_Esd_file_extension)
        Try
            Using p As New Programma()
                p.ScriviProgetto()
                p.Mdi.UserControlLocalizzazione1.TbDescrizioneZona.Text = "Diga di prova"
                p.Progetto.FileName = file
                p.Mdi.RibbonButtonSave.PerformClick()
                Assert.Equal(file, p.Mdi.Text)

                p.Mdi.RibbonButtonNewFile.PerformClick()
                Assert.Equal("0", p.Mdi.UserControlGeometria2.TBH.Text)

                ' As the command line and the cloud open a file.
                p.Progetto.Open(file)
                Assert.Equal(10.0F, p.Progetto.Geometria.AltezzaMassimoInvasoH)
                Assert.Equal(0.2F, p.Progetto.DatiGenerali.Amax)
                Assert.Equal("Diga di prova", p.Progetto.Localizzazione.DescrizioneZona)

                Dim n As Integer = p.Messaggi.Count
                p.Mdi.Close()
                Assert.Equal(n + 1, p.Messaggi.Count)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class
