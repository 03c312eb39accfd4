/*
 * Checks in the background for a newer program version, shows it on ribbon buttons, a tray balloon
 * and a warning text, and on request installs it through an external updater or through ClickOnce.
 * Start must run first: it stores the controls, builds the localized message table and, when
 * online, starts an asynchronous version check. That check either announces a licensed update or
 * quietly asks the ClickOnce server for a newer revision. EseguiAggiornamentoGPA_WP is the
 * user-driven path: it confirms with the user, then either closes the main form and runs Upd.exe,
 * or downloads through an InPlaceHostingManager whose completion handlers end the process.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Deployment.Application;
using System.Net;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.Win32;


public class Class_Aggiornamenti
{
    #region Variabili globali

    /// <summary>
    /// Localized messages keyed 1 to 17. Start fills the table, and every method that reads it by
    /// key needs Start to have run first; otherwise the table is null.
    /// </summary>
    private Dictionary<int, string> testi;

    /// <summary>
    /// Backing field of the iphm property. Assign through that property so the manifest and
    /// download handlers stay attached to the current manager only.
    /// </summary>
    private InPlaceHostingManager _iphm;

    private string language;

    private Form MdiForm1;

    /// <summary>
    /// Stays null until StartAutoAggiornamento runs, which happens only when Start finds a web
    /// connection. While it is null, EseguiAggiornamentoGPA_WP returns without doing anything.
    /// </summary>
    private ClassCheckVersion checkUpd;

    private C1.Win.C1Ribbon.RibbonButton paneInfoVersione;
    private C1.Win.C1Ribbon.RibbonButton paneInfoWarning;
    private C1.Win.C1Ribbon.RibbonButton updateButton;

    /// <summary>
    /// Stays empty until NotificaUpdate builds the update or revision description, which the
    /// WarningText property then exposes.
    /// </summary>
    private string _warningText = "";

    /// <summary>
    /// True only while the background ClickOnce probe is running. It makes
    /// iphm_GetManifestCompleted compare versions and announce a revision instead of downloading,
    /// and that handler resets it to false.
    /// </summary>
    private bool ClickOnceTry;

    /// <summary>
    /// Set when the ClickOnce probe finds a newer server version. The confirmation dialog then says
    /// "Revision" instead of listing the old and new version numbers.
    /// </summary>
    private bool Revisione;


    private int _productID;
    public int ProductID
    {
        get{ return _productID; }
    }

    private string _keyReg;
    public string KeyReg
    {
        get { return _keyReg; }
    }

    private string _KeySectionSettings;
    public string KeySectionSettings
    {
        get { return _KeySectionSettings; }
    }


    public string WarningText
    {
        get { return _warningText; }
    } 

    #endregion


    #region Funzioni


    /// <summary>
    /// Checks that the registry key and settings section are non-empty, because Program later
    /// passes them to registry lookups for the splash screen. The product id is not range-checked.
    /// </summary>
    public Class_Aggiornamenti(string KeyReg, string KeySectionSettings, int ProductID)
    {
        // Goes through the property setter. Since both the old and new values are null here, no
        // handlers are detached or attached.
        iphm = null;

        if (string.IsNullOrEmpty(KeyReg))
            throw new ArgumentException("'KeyReg' cannot be null or empty.", "KeyReg");
        if (string.IsNullOrEmpty(KeySectionSettings))
            throw new ArgumentException("'KeySectionSettings' cannot be null or empty.", "KeySectionSettings");

        _keyReg = KeyReg;
        _KeySectionSettings = KeySectionSettings;
        _productID = ProductID;
    }





    /// <summary>
    /// The getter and setter are synchronized on the instance. The setter detaches both completion
    /// handlers from the previous manager before attaching them to the new one, so a replaced
    /// manager can no longer call back into this object, and no handler is registered twice.
    /// </summary>
    private InPlaceHostingManager iphm
    {
        [MethodImpl(MethodImplOptions.Synchronized)]
        get{return _iphm;}
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            if(_iphm != null)
            {
                _iphm.GetManifestCompleted -= new EventHandler<GetManifestCompletedEventArgs>(iphm_GetManifestCompleted);
                _iphm.DownloadApplicationCompleted -= new EventHandler<DownloadApplicationCompletedEventArgs>(iphm_DownloadApplicationCompleted);
            }

            _iphm = value;

            if(_iphm != null)
            {
                _iphm.GetManifestCompleted += new EventHandler<GetManifestCompletedEventArgs>(iphm_GetManifestCompleted);
                _iphm.DownloadApplicationCompleted += new EventHandler<DownloadApplicationCompletedEventArgs>(iphm_DownloadApplicationCompleted);
            }
        }
    }

    /// <summary>
    /// Each control and the main form are required and checked for null, but language is not. Any
    /// value other than "IT", "ES" or "RO", including null, selects the English texts.
    /// </summary>
    internal void Start(C1.Win.C1Ribbon.RibbonButton paneInfoVersione, C1.Win.C1Ribbon.RibbonButton paneInfoWarning, C1.Win.C1Ribbon.RibbonButton updateButton, string language, Form MdiForm1)
    {
        if (paneInfoVersione == null)
            throw new ArgumentNullException("paneInfoVersione");

        if (paneInfoWarning == null)
            throw new ArgumentNullException("paneInfoWarning");

        if (updateButton == null)
            throw new ArgumentNullException("updateButton");

        if (MdiForm1 == null)
            throw new ArgumentNullException("MdiForm1");


        this.paneInfoVersione = paneInfoVersione;
        this.paneInfoWarning = paneInfoWarning;
        this.updateButton = updateButton;
        this.language = language;
        this.MdiForm1 = MdiForm1;

        // A new table is built on every call, so calling Start again replaces the messages instead
        // of throwing on duplicate keys.
        testi = new Dictionary<int, string>();

        switch (language)
        {
            case "IT":
            {
                testi.Add(1, "E' disponibile una nuova versione del software.");
                testi.Add(2, "Per eseguire l'aggiornamento è necessario rinnovare la licenza.");
                testi.Add(3, "Aggiorna adesso");
                testi.Add(4, "Connessione ad internet assente.");
                testi.Add(5, "Vuoi effettuare l'aggiornamento ora?");
                testi.Add(6, "Per eseguire l'aggiornamento non è necessario rinnovare la licenza.");
                testi.Add(7, "Impossibile installare l'applicazione:");
                testi.Add(8, "L'URL del manifesto di distribuzione non è valido.");
                testi.Add(9, "Questo programma richiede Windows XP o versioni successive.");
                testi.Add(10, "Impossibile scaricare il manifest.");
                testi.Add(11, "Si è verificato un errore durante la verifica dell'applicazione.");
                testi.Add(12, "Impossibile avviare il download dell'applicazione.");
                testi.Add(13, "Impossibile scaricare e installare l'applicazione.");
                testi.Add(14, "Applicazione installata!");
                testi.Add(15, "Clicca qui per eseguire l'aggiornamento.");
                testi.Add(16, "Download iniziato.");
                testi.Add(17, "Il programma sarà terminato: SALVARE le modifiche prima di procedere. Al termine del download sarà visualizzato un messaggio e sarà possibile avviare la nuova versione del software.");
            }
            break;
                
            case "ES":
            {
                testi.Add(1, "Hay una nueva versión disponible del software.");
                testi.Add(2, "Para poder actualizar es necesario renovar la licencia.");
                testi.Add(3, "Actualizar");
                testi.Add(4, "Sin conexión a internet.");
                testi.Add(5, "¿Quieres actualizar ahora?");
                testi.Add(6, "No es necesario renovar la licencia para actualizar.");
                testi.Add(7, "No se puede instalar la aplicación:");
                testi.Add(8, "La URL del manifiesto de implementación no es válida.");
                testi.Add(9, "Este programa requiere Windows XP o superior.");
                testi.Add(10, "No se pudo descargar el manifiesto.");
                testi.Add(11, "Ocurrió un error al verificar la aplicación.");
                testi.Add(12, "No se puede iniciar la descarga de la aplicación.");
                testi.Add(13, "No se pudo descargar e instalar la aplicación.");
                testi.Add(14, "¡Aplicación instalada!");
                testi.Add(15, "Haga clic aquí para actualizar.");
                testi.Add(16, "Descarga iniciada.");
                testi.Add(17, "El programa habrá finalizado: GUARDE los cambios antes de continuar. Cuando se complete la descarga, se mostrará un mensaje y se podrá iniciar la nueva versión del software.");
            }
            break;
                
            case "RO":
            {
                testi.Add(1, "Este diponibila o noua versiune a programului.");
                testi.Add(2, "Pentru a face upgrade trebuie sa reînnoiti licenta.");
                testi.Add(3, "Actualizeaza acum");
                testi.Add(4, "Lipsa conexiune internet.");
                testi.Add(5, "Doriti sa faceti upgrade acum?");
                testi.Add(6, "Nu este necesar sa reinnoiti licenta pentru a face upgrade.");
                testi.Add(7, "Nu se poate instala aplicatia:");
                testi.Add(8, "Adresa URL a manifestului de implementare nu este valida.");
                testi.Add(9, "Acest program necesita Windows XP sau o versiune ulterioara.");
                testi.Add(10, "Nu s-a putut descărca manifestul.");
                testi.Add(11, "A aparut o eroare la verificarea aplicatiei.");
                testi.Add(12, "Nu se poate initia descărcarea aplicatiei.");
                testi.Add(13, "Nu s-a putut descarca si instala aplicatia.");
                testi.Add(14, "Aplicatie instalata!");
                testi.Add(15, "Faceti clic aici pentru a face upgrade.");
                testi.Add(16, "Descarcarea a început.");
                testi.Add(17, "Software se va termina: SALVATI modificarile inainte de a continua. Cand descarcarea este finalizata, va fi afisat un mesaj si noua versiune de software poate fi lansata.");
            }
            break;

                
            default:
            {
                testi.Add(1, "A new version of the software is available.");
                testi.Add(2, "To upgrade the software you need to renew your license.");
                testi.Add(3, "Update now");
                testi.Add(4, "Internet connection not present.");
                testi.Add(5, "Do you want to upgrade now?");
                testi.Add(6, "It is not necessary to renew the license to upgrade.");
                testi.Add(7, "Cannot install the application:");
                testi.Add(8, "The deployment manifest URL is not valid.");
                testi.Add(9, "This program requires Windows XP or higher.");
                testi.Add(10, "Could not download manifest.");
                testi.Add(11, "An error occurred while verifying the application.");
                testi.Add(12, "Cannot initiate download of application.");
                testi.Add(13, "Could not download and install application.");
                testi.Add(14, "Application installed!");
                testi.Add(15, "Click here to update.");
                testi.Add(16, "Download started.");
                testi.Add(17, "The software will be terminated: SAVE all changes before proceeding. When the download is complete, a message will be displayed and the new software version can be launched.");
            }
            break;
        }


        // The update check starts only when the connection test succeeds. Offline, checkUpd stays
        // null, and the version title below is still set.
        string Test = "";
        
        if (ClassRegistrazione.LicenzaGPA_WP.IsWebConnected(ref Test))
            StartAutoAggiornamento();

       

        // The title joins product name, version and the licensed e-mail, then upper-cases the
        // result.
        string Titolo = (Application.ProductName + " " + Application.ProductVersion + " " + ClassRegistrazione.LicenzaGPA_WP.Email).ToUpper();

        paneInfoVersione.Text = Titolo;
    }

    private void StartAutoAggiornamento()
    {
        // The checker gets the shared license object by reference and the running version to
        // compare against. Its Complete event, wired next, reports whether a licensed update
        // exists.
        checkUpd = new ClassCheckVersion(ref ClassRegistrazione.LicenzaGPA_WP, Application.ProductVersion);        

        checkUpd.Complete += check_complete;

        checkUpd.CheckAsyncUpdates();

    }

    /// <summary>
    /// When the license check reports an update, the user is notified. Otherwise, if the program
    /// was installed through ClickOnce, the ClickOnce server is asked for a newer revision. That
    /// probe sets ClickOnceTry, so the manifest callback only compares versions and downloads
    /// nothing.
    /// </summary>
    private void check_complete(Object sender, CheckVersionEventArgs e)
    {
        if (e.Aggiornabile)
            NotificaUpdate();
        else
        {
            bool VergioneFullClick = false;
            try
            {
                // The try/catch treats an InvalidDeploymentException from the deployment check as
                // "not network deployed".
                VergioneFullClick = ApplicationDeployment.IsNetworkDeployed;
            }
            catch (InvalidDeploymentException)
            { VergioneFullClick = false; }


            if (VergioneFullClick)
            {
                ClickOnceTry = true;
                AggiornamentoClickOnce();
            }
        }
    }

    /// <summary>
    /// With onlyClickOnce true, the texts describe a revision with no version numbers. Otherwise
    /// they show the update version from the license. Everything runs inside one try with an empty
    /// catch, so an exception at any step silently skips all later steps, including the update of
    /// WarningText.
    /// </summary>
    private void NotificaUpdate(bool onlyClickOnce = false)
    {

        try
        {
            if (onlyClickOnce)
                paneInfoWarning.Text = "Revision available".ToUpper();
            else
                paneInfoWarning.Text = ("Update available " + ClassRegistrazione.LicenzaGPA_WP.UpdateVersion).ToUpper();

            paneInfoWarning.Visible = true;

            try
            {
                // The icon depends on whether the license allows updating. A failure while loading
                // or assigning the image is ignored so that the button texts are still set.
                paneInfoWarning.SmallImage = (ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate ? EasyRefract.Properties.Resources.aggiornamentoDisponibile : EasyRefract.Properties.Resources.aggiornamentoNegato);
            }
            catch (Exception)
            { }


            string tooltip;

            if (onlyClickOnce)
                tooltip = "Revision available." + Environment.NewLine + "Click here to install.";
            else
                tooltip = "Update available." + Environment.NewLine + ClassRegistrazione.LicenzaGPA_WP.UpdateVersion + Environment.NewLine + "Click here for upgrade.";

            try
            {
                updateButton.ToolTip = tooltip.ToUpper();
            }
            catch (Exception)
            {
            }

            updateButton.Enabled = true;
            updateButton.Text = tooltip.ToUpper();

            #region Balloon

            // The tray icon exists only for this block, which shows a two-second balloon with
            // message 1 and the assembly title. Reading attrs[0] assumes the assembly has an
            // AssemblyTitleAttribute.
            using (NotifyIcon ni = new NotifyIcon())
            {
                Object[] attrs = Assembly.GetExecutingAssembly().GetCustomAttributes(typeof(AssemblyTitleAttribute), false);
                string AssemblyTitle = ((AssemblyTitleAttribute)attrs[0]).Title;

                ni.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath);
                ni.Visible = true;
                ni.BalloonTipTitle = AssemblyTitle;
                ni.BalloonTipText = testi[1];
                ni.BalloonTipIcon = ToolTipIcon.Info;                
                ni.Text = testi[1];
                ni.ShowBalloonTip(2000);
            }

            #endregion


            string warn;

            if (onlyClickOnce)
                warn = "Revision available." + Environment.NewLine +
                "Click here to install.";
            else
            {
                warn = testi[1] + Environment.NewLine +
                "Old version: " + ClassRegistrazione.LicenzaGPA_WP.version + Environment.NewLine +
                "New version: " + ClassRegistrazione.LicenzaGPA_WP.UpdateVersion + Environment.NewLine;

                // Licensed users get message 6. Otherwise message 2 is appended, followed by the
                // update expiry date from the license.
                if (ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate)
                    warn = warn + testi[6];
                else
                    warn = warn + testi[2] + Environment.NewLine + "Update expire: " + ClassRegistrazione.LicenzaGPA_WP.ExpirationForuser.ToString();

            }


            _warningText = warn;
        }
        catch (Exception)
        {
        }
    }

    /// <summary>
    /// Runs when the user asks to update. It returns silently if the background check never started
    /// or has not initialized. It shows a message and stops when the license reports no update or
    /// does not allow one. After a Yes in the confirmation, it picks ClickOnce or the classic
    /// updater depending on how the program was deployed.
    /// </summary>
    public void EseguiAggiornamentoGPA_WP()
    {
        if ((checkUpd == null) || (!checkUpd.IsInizialized))
            return;

        if (!ClassRegistrazione.LicenzaGPA_WP.UpdateAvailable)
        {
            MessageBox.Show("No updates available", null, MessageBoxButtons.OK, MessageBoxIcon.Information);
            return;
        }

        if (!ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate)
        {
            MessageBox.Show(testi[2], null, MessageBoxButtons.OK, MessageBoxIcon.Information);
            return;
        }

        string tooltip = testi[1] + Environment.NewLine + Environment.NewLine;

        if (Revisione)
            tooltip = tooltip + "Revision" + Environment.NewLine;
        else
        {
            tooltip = tooltip + "Old version: " + ClassRegistrazione.LicenzaGPA_WP.version + Environment.NewLine +
                        "New version: " + ClassRegistrazione.LicenzaGPA_WP.UpdateVersion + Environment.NewLine;
        }


        // Message 17 warns that the program will close, so unsaved work must be saved before the
        // user confirms.
        tooltip = tooltip + Environment.NewLine + testi[5] + " " + testi[17];

        if (MessageBox.Show(tooltip, null, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
        {
            bool VergioneFullClick = false;

            try{
                VergioneFullClick = ApplicationDeployment.IsNetworkDeployed;
            }
            catch(InvalidDeploymentException)
            {   VergioneFullClick = false; }

            if (VergioneFullClick)
                AggiornamentoClickOnce();
            else
                AggiornamentoClassico();
        }
                
    }

    /// <summary>
    /// Tests whether a URL answers by requesting it and closing the response. Any exception, such
    /// as a bad URL, no connection or, for HTTP, an error status raised by GetResponse, gives
    /// false.
    /// </summary>
    bool CheckAddress(string URL)
    {
        try
        {
            WebRequest response=WebRequest.Create(URL);
            response.GetResponse().Close();
        }
        catch (Exception)
        {
            return false;
        }

        return true;
    }

    void StartUpdate(string UrlDownload)
    {
        int Linguaggio;

        if (language == "IT")
            Linguaggio = 1;
        else
            Linguaggio = 2;

        string UpdPath = Application.StartupPath + "\\Upd.exe";

        if (File.Exists(UpdPath))
        {
            string TuttiParam = Application.ExecutablePath + "|" + UrlDownload + "|" + Linguaggio.ToString();

            Process.Start(UpdPath, TuttiParam);
        }
        else
            MessageBox.Show(testi[7] + "Error: Upd.exe not found.",
                null, MessageBoxButtons.OK, MessageBoxIcon.Hand);
    }

    /// <summary>
    /// Starts from the full-installer link. For a minor update it tries a zip in an "upd" subfolder
    /// and keeps it only if CheckAddress reaches it. The main form is closed before the updater
    /// process starts.
    /// </summary>
    private void AggiornamentoClassico()
    {
        string UrlDownload = ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe;

        if (ClassRegistrazione.LicenzaGPA_WP.UpdateMinor)
        {
            int pos = Strings.InStrRev(UrlDownload, "/");
            string UrlNome = Strings.Mid(UrlDownload, pos + 1, Strings.Len(UrlDownload));
            string UrlNomeZip = Strings.Replace(UrlNome, "exe", "zip");


            string UrlDownlMinor = Strings.Mid(UrlDownload, 1, pos - 1) + "/upd/" + UrlNomeZip;

            if (CheckAddress(UrlDownlMinor))
                UrlDownload = UrlDownlMinor;
        }

        MdiForm1.Close();

        StartUpdate(UrlDownload);
    }

    /// <summary>
    /// Derives the deployment manifest URL from the update link by replacing "publish.htm" with the
    /// assembly name plus ".application". For an assembly named X, ".../publish.htm" becomes
    /// ".../X.application". A bad URI or an unsupported platform shows a message and returns before
    /// any manifest request.
    /// </summary>
    private void AggiornamentoClickOnce()
    {        
        string manifestUrl = ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe.Replace("publish.htm", Assembly.GetExecutingAssembly().GetName().Name + ".application");

        try
        {
            Uri uri = new Uri(manifestUrl);
            // Assigning through the property wires the completion handlers. The false argument
            // asks the manager not to launch the application in a host process.
            iphm = new InPlaceHostingManager(uri, false);
        }
        catch (UriFormatException ufe)
        {
            MessageBox.Show(testi[7] + testi[8] + Environment.NewLine + "Error: " + ufe.Message,
                            null, MessageBoxButtons.OK, MessageBoxIcon.Hand);
            return;
        }
        catch (PlatformNotSupportedException pnse)
        {
            MessageBox.Show(testi[7] + testi[9] + Environment.NewLine + "Error: " + pnse.Message,
                            null, MessageBoxButtons.OK, MessageBoxIcon.Hand);
            return;
        }
        catch (ArgumentException ae)
        {
            MessageBox.Show(testi[7] + testi[8] + Environment.NewLine + "Error: " + ae.Message,
                            null, MessageBoxButtons.OK, MessageBoxIcon.Hand);
            return;
        }

        // Runs only when the manager was created. The result arrives in iphm_GetManifestCompleted.
        iphm.GetManifestAsync();
    }

    /// <summary>
    /// After the manifest downloads and the requirements check passes (with trust granted), the
    /// result depends on the current mode. In probe mode it only records and announces a newer
    /// revision. In user mode it refuses when the installed version is not older, and otherwise
    /// hides the main form and starts the download.
    /// </summary>
    private void iphm_GetManifestCompleted(object sender, GetManifestCompletedEventArgs e)
    {
        if (e.Error != null)
        {
            MessageBox.Show(testi[10] + Environment.NewLine + "Error: " + e.Error.Message,
                            null, MessageBoxButtons.OK, MessageBoxIcon.Hand);
            return;
        }

        try
        {
            iphm.AssertApplicationRequirements(true);
        }
        catch (Exception ex)
        {
            MessageBox.Show(testi[11] + Environment.NewLine + "Error: " + ex.Message,
                            null, MessageBoxButtons.OK, MessageBoxIcon.Hand);
            return; 
        }

        if (ClickOnceTry)
        {
            if (ApplicationDeployment.CurrentDeployment.CurrentVersion.CompareTo(e.Version) < 0)
            {
                Revisione = true;
                NotificaUpdate(Revisione);
                
            }

            // Probe mode is reset whether or not a newer revision was found, so a later
            // user-initiated update takes the download path.
            ClickOnceTry = false;
            return;
        }
        

        if (ApplicationDeployment.CurrentDeployment.CurrentVersion.CompareTo(e.Version) >= 0)
        {
            MessageBox.Show(testi[7].Replace(":", ".") + Environment.NewLine +
                " Error: the current current network deployment version (" + ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString() +
                ") is greater than or equal to the server version are the same.",
                null, MessageBoxButtons.OK, MessageBoxIcon.Hand);
            return;
        }


            #region Balloon

        using (NotifyIcon ni = new NotifyIcon())
        {
            Object[] attrs = Assembly.GetExecutingAssembly().GetCustomAttributes(typeof(AssemblyTitleAttribute), false);

            string AssemblyTitle = ((AssemblyTitleAttribute)attrs[0]).Title;

            ni.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath);
            ni.Visible = true;
            ni.BalloonTipTitle = AssemblyTitle + " updating";
            ni.BalloonTipText = testi[16];
            ni.BalloonTipIcon = ToolTipIcon.Info;
            ni.Text = AssemblyTitle + " - " + testi[16];
            ni.ShowBalloonTip(2000);
        }

        #endregion            

        // The form is hidden, not closed, so the process keeps running until the download callback
        // exits it. If DownloadApplicationAsync throws, the error is shown and the form stays
        // hidden.
        MdiForm1.Hide();


        try
        {
            iphm.DownloadApplicationAsync();
        }
        catch (Exception ex)
        {
            MessageBox.Show(testi[12] + Environment.NewLine + "Error: " + ex.Message,
                            null, MessageBoxButtons.OK, MessageBoxIcon.Hand);            
        }
    }

    /// <summary>
    /// Each outcome ends the process with exit code 0. On error, the failure message is shown and
    /// Environment.Exit stops the process right there, so the success message below appears only
    /// when there was no error.
    /// </summary>
    private void iphm_DownloadApplicationCompleted(object sender, DownloadApplicationCompletedEventArgs e)
    {
        if (e.Error != null)
        {
            MessageBox.Show(testi[13] + Environment.NewLine + "Error: " + e.Error.Message, 
                            Assembly.GetExecutingAssembly().FullName, MessageBoxButtons.OK, MessageBoxIcon.Hand);
            Environment.Exit(0);        
        }

        MessageBox.Show(testi[14], null, MessageBoxButtons.OK, MessageBoxIcon.Information);
        Environment.Exit(0);        
    }    

    #endregion

}
