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
            p.Clic("ribbonButtonInviaEmail_Click");
            Assert.Contains("DialogSendEmail", p.Finestre);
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
