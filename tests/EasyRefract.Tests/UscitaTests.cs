/*
 * Tests the program's output paths through a Programma instance. Most tests first import and pick
 * a shot, run the two-layer calculation and switch to the section tab. Dialogs are answered
 * through Programma's Modale, Risposta and NomeFile, which are set before the click that opens the
 * dialog. Exports are judged by the files they leave in the temp folder. The preview test uses
 * Stampante to swap the static printer list in System.Drawing for one holding a single printer,
 * and puts the old list back when the test ends.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using EasyRefract;
using Xunit;

public class UscitaTests
{
    static string Temp(string ext)
    {
        // Each call gives a new path made of "er-", a 32-hex-digit GUID and the given extension,
        // so no two tests share a file. Nothing is created on disk here.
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
            // The ribbon export is expected to be refused, so nothing appears at the chosen .edp
            // path.
            Assert.False(File.Exists(edp));

            string txt = Temp(".txt");
            // The writers are called directly by name rather than through the ribbon. Each writes
            // to the path passed in or held in NomeFile.
            p.Chiama("EsportaTxt", txt);
            Assert.Equal(25, File.ReadAllLines(txt).Count(l => l.Trim().Length > 0));
            p.NomeFile = Temp(".csv");
            p.Chiama("EsportaRayfract");
            // Subtracting one and comparing with 24, the shot's trace count, means exactly one
            // non-blank line beyond the 24 is expected.
            Assert.Equal(24, File.ReadAllLines(p.NomeFile).Count(l => l.Trim().Length > 0) - 1);
            p.NomeFile = Temp(".dxf");
            p.Chiama("esportaDxf");
            // The DXF is checked only for the text ENTITIES appearing somewhere in the file.
            Assert.Contains("ENTITIES", File.ReadAllText(p.NomeFile));
            Assert.Empty(p.Errori);
            // The CAD preview is opened after the error check, and only its window name is looked
            // for among the windows Programma recorded.
            p.Clic("c1CommandPreviewCad_Click");
            Assert.Contains("GCadPrint", p.Finestre);
        }
    }

    /// <summary>
    /// A printer that CUPS lists as installed (none is, here), chosen for a document, for the time of
    /// a test: the preview lays its page out from the printer's page settings.
    /// </summary>
    sealed class Stampante : IDisposable
    {
        /// <summary>
        /// The non-public Unix printing-services type in the assembly that holds PrinterSettings.
        /// Its static fields are read and written by reflection.
        /// </summary>
        static readonly Type Servizi = typeof(PrinterSettings).Assembly.GetType("System.Drawing.Printing.PrintingServicesUnix");
        /// <summary>
        /// Field initializers run before the constructor body, so these hold the values from before
        /// the replacement and Dispose can restore them.
        /// </summary>
        readonly object elenco = Campo("installed_printers").GetValue(null), cups = Campo("cups_installed").GetValue(null);

        public Stampante(PrinterSettings documento)
        {
            Campo("installed_printers").SetValue(null, new Elenco());
            Campo("cups_installed").SetValue(null, true);
            // The document's printer name is set to "Prova", the key that Elenco holds.
            typeof(PrinterSettings).GetField("printer_name", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(documento, "Prova");
        }

        static FieldInfo Campo(string nome) { return Servizi.GetField(nome, BindingFlags.NonPublic | BindingFlags.Static); }

        public void Dispose()
        {
            // Runs when the using block ends, even if an assertion failed, so later tests see the
            // original printer state.
            Campo("installed_printers").SetValue(null, elenco);
            Campo("cups_installed").SetValue(null, cups);
        }

        /// <summary>The list of printers, which keeps the test's printer when it is read again.</summary>
        class Elenco : Hashtable
        {
            /// <summary>
            /// The one entry is added through base.Add. Because Clear does nothing, code that
            /// empties and refills the table still finds "Prova".
            /// </summary>
            public Elenco() { base.Add("Prova", "Prova"); }
            public override void Clear() { }
        }
    }

    /// <summary>The preview's page: its shape, and whether it and its shadow are centred in the panel.</summary>
    static string Pagina(Form anteprima)
    {
        // Find searches all nested controls. If either control is missing, the [0] index throws.
        Control pagina = anteprima.Controls.Find("PPCanvas", true)[0], ombra = anteprima.Controls.Find("Shadow", true)[0];
        // Centred means the left margin equals the right margin, and the top the bottom, within 1
        // pixel. For example, with a 500-wide parent, a 300-wide page and Left 100: 200 + 300 -
        // 500 = 0.
        bool centrata = Math.Abs(2 * pagina.Left + pagina.Width - pagina.Parent.Width) <= 1 && Math.Abs(2 * pagina.Top + pagina.Height - pagina.Parent.Height) <= 1;
        // The shadow must sit exactly 10 pixels right of and below the page. A square page counts
        // as "verticale".
        return (pagina.Width > pagina.Height ? "orizzontale" : "verticale") + (centrata && ombra.Left == pagina.Left + 10 && ombra.Top == pagina.Top + 10 ? " centrata" : "");
    }

    [Fact]
    public void Anteprima_ThePageIsCentredInTheSectionsPreviewAndAnA3LandscapePageIsLandscape()
    {
        // The using blocks dispose in reverse order, so the printer list is restored before
        // Programma is disposed.
        using (Programma p = new Programma())
        using (new Stampante(p.Campo<Dormeto.xDirectCad.GCadPrint.GCadPrintSettings>("printSettings").PrintDoc.PrinterSettings))
        {
            ElaborazioneTests.ImportaEPicca(p, 0);
            p.Clic("c1CommandCalcoloAutomatrico2Strati_Click");
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 2;
            // The window is looked at as it settles, until its page is as expected or 5 s pass.
            string[] attese = { "verticale centrata", "orizzontale centrata" };
            List<string> pagine = new List<string>();
            DateTime fine = DateTime.Now.AddSeconds(5);
            Action<Form> guarda = null;
            guarda = f =>
            {
                // guarda sets itself again as Modale each time it runs, and removes itself only
                // after both pages are recorded.
                p.Modale = guarda;
                // While the page does not match the entry expected for this step, the call returns
                // without recording anything. Once the 5-second deadline passes, whatever page is
                // shown is recorded, so the final assertion reports it.
                if (Pagina(f) != attese[pagine.Count] && DateTime.Now < fine)
                    return;
                pagine.Add(Pagina(f));
                if (pagine.Count == 2)
                {
                    // After two pages, the text of the page-info label is added as the third
                    // entry, and then the window is closed.
                    pagine.Add(f.Controls.Find("pageInfo", true)[0].Text);
                    p.Modale = null;
                    f.Close();
                    return;
                }
                // The page set-up leaves A3 landscape in the settings; then the window is widened.
                PageSettings impostazioni = p.Campo<Dormeto.xDirectCad.GCadPrint.GCadPrintSettings>("printSettings").PrintDoc.DefaultPageSettings;
                // PaperSize takes hundredths of an inch. The next call of guarda is expected to
                // find this landscape page centred in the wider window.
                impostazioni.PaperSize = new PaperSize("A3", 1169, 1654);
                impostazioni.Landscape = true;
                f.Width += 100;
            };
            p.Modale = guarda;
            p.Clic("c1CommandPreviewCad_Click");
            Assert.Equal(new[] { "verticale centrata", "orizzontale centrata", "Custom - Orizzontale" }, pagine);
            Assert.Empty(p.Errori);
        }
    }

    [Fact]
    public void Servizi_SendEmailDialogVersionCheckAndLanguageChoice()
    {
        using (Programma p = new Programma())
        {
            // The project is attached and the message goes to the mail server of the settings.
            string posta = Temp("");
            // Port 0 lets the system choose a free port. Received mail is written into the folder
            // posta, a temp path with no extension.
            System.Net.Sockets.TcpListener server = SmtpServer.Program.Start(0, posta);
            // The real port is copied into the settings that the program reads when it sends mail.
            EasyRefract.Properties.Settings.Default["SmtpPort"] = ((System.Net.IPEndPoint)server.LocalEndpoint).Port;
            p.Risposta = System.Windows.Forms.DialogResult.Yes;
            p.NomeFile = Temp(".rft");
            // BeginInvoke posts the form filling to the dialog's message loop, so it runs once the
            // dialog is up rather than inside the Modale call.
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
            // Single requires the server to have stored exactly one message.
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
            // After the language window, the main MDI window is expected to be hidden.
            Assert.False(p.Mdi.Visible);
        }
    }

    [Fact]
    public void Servizi_TheProgramsConfigHoldsTheMailServerSettingsWithTheirDefaults()
    {
        // The section the program's settings read beside EasyRefract.exe, where the user points the mail elsewhere.
        System.Configuration.Configuration config = System.Configuration.ConfigurationManager.OpenMappedExeConfiguration(new System.Configuration.ExeConfigurationFileMap
            { ExeConfigFilename = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EasyRefract.exe.config") }, System.Configuration.ConfigurationUserLevel.None);
        // The section is named after the settings class's full type name. If the section or a
        // setting is missing, the ?. chain yields null, and that null is what gets compared with
        // the default.
        var sezione = (System.Configuration.ClientSettingsSection)config.GetSection("applicationSettings/" + typeof(EasyRefract.Properties.Settings).FullName);
        // Each of the five settings in the exe's config must hold the same text as the default
        // compiled into Settings.
        foreach (string nome in new[] { "SmtpHost", "SmtpPort", "SmtpEnableSsl", "SmtpUser", "SmtpPassword" })
            Assert.Equal(EasyRefract.Properties.Settings.Default.Properties[nome].DefaultValue, sezione?.Settings.Get(nome)?.Value.ValueXml.InnerText);
    }

    [Fact]
    public void Errori_AnUnreadableTraceFileAndCurvesWithoutLayersGetTheProgramsMessages()
    {
        using (Programma p = new Programma())
        {
            string vuoto = Temp(".sg2");
            // A zero-byte .sg2 file, which the SEG-2 import must report by a message rather than
            // fail on.
            File.WriteAllBytes(vuoto, new byte[0]);
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 1;
            p.NomeFile = vuoto;
            p.Clic("c1CommandImportaTracceVP_Click");
            Assert.Contains(p.Messaggi, m => m.Contains("SEG-2"));

            ElaborazioneTests.ImportaEPicca(p, 0);
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 2;
            // Switching to the section tab without running a calculation is expected to raise the
            // curve-assignment message.
            Assert.Contains(p.Messaggi, m => m.Contains("Controllare l'assegnazione delle dromocrone"));
        }
    }
}
