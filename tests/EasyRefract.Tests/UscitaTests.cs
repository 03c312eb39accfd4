using System;
using System.IO;
using System.Linq;
using EasyRefract;
using Xunit;

public class UscitaTests
{
    static string Temp(string ext)
    {
        return Path.Combine(Path.GetTempPath(), "er-" + Guid.NewGuid().ToString("N") + ext);
    }

    [Fact]
    public void Uscita_ExportsAreRefusedUnlicensedWhileTheirWritersAndTheCadPrintWork()
    {
        using (Programma p = new Programma())
        {
            ElaborazioneTests.ImportaEPicca(p, 0);
            p.Clic("c1CommandCalcoloAutomatrico2Strati_Click");
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 2;
            string edp = Temp(".edp");
            p.NomeFile = edp;
            p.Clic("ribbonButtonEsporta_Click");
            Assert.False(File.Exists(edp));

            string txt = Temp(".txt");
            p.Chiama("EsportaTxt", txt);
            Assert.Equal(25, File.ReadAllLines(txt).Count(l => l.Trim().Length > 0));
            p.NomeFile = Temp(".csv");
            p.Chiama("EsportaRayfract");
            Assert.Equal(24, File.ReadAllLines(p.NomeFile).Count(l => l.Trim().Length > 0) - 1);
            p.NomeFile = Temp(".dxf");
            p.Chiama("esportaDxf");
            Assert.Contains("ENTITIES", File.ReadAllText(p.NomeFile));
            Assert.Empty(p.Errori);
            p.Clic("c1CommandPreviewCad_Click");
            Assert.Contains("GCadPrint", p.Finestre);
        }
    }

    [Fact]
    public void Servizi_SendEmailDialogVersionCheckAndLanguageChoice()
    {
        using (Programma p = new Programma())
        {
            // The project is attached and the message goes to the mail server of the settings.
            string posta = Temp("");
            System.Net.Sockets.TcpListener server = SmtpServer.Program.Start(2501, posta);
            EasyRefract.Properties.Settings.Default["SmtpPort"] = 2501;
            p.Risposta = System.Windows.Forms.DialogResult.Yes;
            p.NomeFile = Temp(".rft");
            p.Modale = f => f.BeginInvoke((Action)(() =>
            {
                ((DialogSendEmail)f).C1TextBoxDa.Text = "utente@studio.example";
                ((System.Windows.Forms.Button)f.AcceptButton).PerformClick();
            }));
            p.Clic("ribbonButtonInviaEmail_Click");
            server.Stop();
            p.Risposta = System.Windows.Forms.DialogResult.No;
            Assert.Contains("DialogSendEmail", p.Finestre);
            Assert.Contains("Email inviata correttamente", p.Messaggi);
            string mail = File.ReadAllText(Directory.GetFiles(posta).Single());
            Assert.Contains("X-Envelope-From: utente@studio.example", mail);
            Assert.Contains("support@contoso.example", mail);
            Assert.Contains("filename=" + Path.GetFileName(p.NomeFile), mail);
            p.Clic("RibbonButtonVersioneEControllo_Click");
            Assert.Contains(p.Messaggi, m => m.Contains(System.Windows.Forms.Application.ProductVersion));
            Assert.Empty(p.Errori);
            // The language is chosen in its window, then the program closes.
            int finestre = p.Finestre.Count;
            p.Clic("ribbonButtonLingua_Click");
            Assert.Equal(finestre + 1, p.Finestre.Count);
            Assert.False(p.Mdi.Visible);
        }
    }

    [Fact]
    public void Errori_AnUnreadableTraceFileAndCurvesWithoutLayersGetTheProgramsMessages()
    {
        using (Programma p = new Programma())
        {
            string vuoto = Temp(".sg2");
            File.WriteAllBytes(vuoto, new byte[0]);
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 1;
            p.NomeFile = vuoto;
            p.Clic("c1CommandImportaTracceVP_Click");
            Assert.Contains(p.Messaggi, m => m.Contains("SEG-2"));

            ElaborazioneTests.ImportaEPicca(p, 0);
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 2;
            Assert.Contains(p.Messaggi, m => m.Contains("Controllare l'assegnazione delle dromocrone"));
        }
    }
}
