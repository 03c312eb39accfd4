Imports System.IO
Imports ESD
Imports Xunit

Public Class ErroriTests

    <Fact>
    Public Sub DatiErrati_AreRefusedByTheChecksAndAnUnwritableFileGetsTheSaveMessage()
        Using p As New Programma()
            p.ScriviProgetto()
            Assert.True(p.Mdi.SalvaDati())
            ' An empty crest width or a zero height fails the data check.
            p.Mdi.UserControlGeometria2.TBb1.Text = ""
            Assert.False(p.Mdi.SalvaDati())
            p.Mdi.UserControlGeometria2.TBb1.Text = "6"
            p.Mdi.UserControlGeometria2.TBH.Text = "0"
            Assert.False(p.Mdi.SalvaDati())
            ' An empty latitude is read as 0 and doesn't stop the copy of the data.
            p.Mdi.UserControlLocalizzazione1.TbLatitudine.Text = ""
            Assert.False(p.Mdi.SalvaDati())
            Assert.Equal(0.0, p.Progetto.Localizzazione.Latitudine)
            p.Mdi.UserControlLocalizzazione1.TbLatitudine.Text = "45"

            p.Progetto.FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "p.esd")
            Dim n As Integer = p.Messaggi.Count
            p.Clic(p.Mdi.RibbonButtonSave)
            Assert.Equal(n + 1, p.Messaggi.Count)
            Assert.Contains("p.esd", p.Messaggi.Last())
        End Using
    End Sub

End Class
