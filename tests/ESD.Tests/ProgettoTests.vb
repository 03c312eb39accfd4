Imports System.IO
Imports ESD
Imports Xunit

Public Class ProgettoTests

    <Fact>
    Public Sub SalvaCome_ThenApriGivesBackTheProjectAndClosingAsksToSave()
        ' A fresh GUID keeps runs from colliding, and the program's own project extension is used
        ' so the open dialog's filter accepts the file.
        Dim file As String = Path.Combine(Path.GetTempPath(), "esd-" & Guid.NewGuid().ToString("N") & ClassProgetto_Esd_file_extension)
        Try
            Using p As New Programma()
                p.ScriviProgetto()
                p.Mdi.UserControlLocalizzazione1.TbDescrizioneZona.Text = "Diga di prova"
                ' Programma's timer types NomeFile into the next file dialog and confirms it, so
                ' Save As writes here with no user.
                p.NomeFile = file
                p.Mdi.RibbonButtonSaveAs.PerformClick()
                ' After saving, the MDI's title is the full file path.
                Assert.Equal(file, p.Mdi.Text)
                Assert.True(IO.File.Exists(file))

                p.Mdi.RibbonButtonNewFile.PerformClick()
                ' A new project resets the height box to "0", so the 10 read back later can only
                ' come from the file.
                Assert.Equal("0", p.Mdi.UserControlGeometria2.TBH.Text)

                ' NomeFile still holds the same path, so the open dialog gets the file just saved.
                p.Mdi.RibbonButtonOpen.PerformClick()
                Assert.Equal(file, p.Mdi.Text)
                Assert.Equal("10", p.Mdi.UserControlGeometria2.TBH.Text)
                Assert.Equal("0.2", p.Mdi.UserControlDatiGenerali2.TbAccMax.Text)
                Assert.Equal("Diga di prova", p.Mdi.UserControlLocalizzazione1.TbDescrizioneZona.Text)
                ' The dialogs offer the extension the command line and the cloud use.
                Assert.All(p.Filtri, Sub(f) Assert.EndsWith("|*" & ClassProgetto_Esd_file_extension, f))

                ' Closing raises exactly one message box, the save prompt; Programma answers it
                ' No, so nothing more is written.
                Dim n As Integer = p.Messaggi.Count
                p.Mdi.Close()
                Assert.Equal(n + 1, p.Messaggi.Count)
            End Using
        Finally
            ' File.Delete does nothing for a missing file, so cleanup also runs when the save
            ' never happened.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Apri_AFailedReadClosesTheFileSoTheNextSaveAndOpenWork()
        ' GetTempFileName already creates the file; the three bytes written next are too short to
        ' be a project.
        Dim rotto As String = Path.GetTempFileName()
        Dim file As String = Path.Combine(Path.GetTempPath(), "esd-" & Guid.NewGuid().ToString("N") & ClassProgetto_Esd_file_extension)
        IO.File.WriteAllBytes(rotto, New Byte() {1, 2, 3})
        Try
            Using p As New Programma()
                p.ScriviProgetto()
                Dim n As Integer = p.Messaggi.Count
                ' A truncated file: the read throws.
                Assert.ThrowsAny(Of Exception)(Function() p.Progetto.Open(rotto))
                ' The test's claim is that the failed read left no file open: the Save As that
                ' follows must add no message box, and Open must return the new path.
                p.NomeFile = file
                p.Mdi.RibbonButtonSaveAs.PerformClick()
                Assert.Equal(n, p.Messaggi.Count)
                Assert.Equal(file, p.Progetto.Open(file))
                ' The height typed as "10" by ScriviProgetto comes back as 10 from the reopened
                ' file.
                Assert.Equal(10.0F, p.Progetto.Geometria.AltezzaMassimoInvasoH)
            End Using
        Finally
            IO.File.Delete(rotto)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SalvaDati_ReadsTheDecimalCommaOfAnItalianSystem()
        ' The thread's culture is saved and restored in Finally, because it would otherwise carry
        ' into other tests run on the same thread.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Try
            Using p As New Programma()
                p.ScriviProgetto()
                ' Under it-IT the comma is the decimal separator, so "6,5" must be stored as 6.5.
                p.Mdi.UserControlGeometria2.TBb1.Text = "6,5"
                Assert.True(p.Mdi.SalvaDati())
                Assert.Equal(6.5, CDbl(p.Progetto.Geometria.LarghezzaCoronamentoB1))
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

End Class
