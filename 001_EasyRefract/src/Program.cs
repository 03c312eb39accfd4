/*
 * Entry point that sets up the shared update manager, localization, license data and help file,
 * then shows a splash screen and runs the main MDI form. A first argument of the form "/u=<path>"
 * instead starts msiexec on that package and skips the rest of startup. The class also holds
 * helpers used elsewhere: a BASIC-edition limitations notice, splash open and close, and SMTP
 * mailing of exception reports. UI-thread exceptions are collected in ElencoErrori instead of
 * being shown.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using System.Threading;
using Dormeto.Translation;


namespace EasyRefract
{
    internal static class Program
    {


        public static String HelpFile = "";

        /// <summary>
        /// Created first in Main, because its product id, registry key and settings section are
        /// used by translation setup, the splash screen and license setup.
        /// </summary>
        public static Class_Aggiornamenti aggiornamenti;
        /// <summary>
        /// Collects every unhandled UI-thread exception passed to Application_ThreadException. The
        /// list is never cleared.
        /// </summary>
        public static List<ThreadExceptionEventArgs> ElencoErrori = new List<ThreadExceptionEventArgs>();

        static public string[] cArgs;

        static public Splash s;

        [STAThread]
        static void Main(string[] args)
        {
            aggiornamenti = new Class_Aggiornamenti("Dormeto Easy Refract", "Settings", 42);            
            cArgs = args;
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            bool bInstallol = false;

            // Only the text between the first and second '=' is taken as the package path. For
            // example, "/u=C:\setup\x.msi" installs "C:\setup\x.msi" with "msiexec /i".
            if ((cArgs.Length > 0) && (cArgs[0].Split('=')[0] == "/u"))
            {
                String msiFile = cArgs[0].Split('=')[1];
                Process.Start(new ProcessStartInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.System) + "\\msiexec.exe",
                    "/i \"" + msiFile + "\""));
                Application.Exit();
                bInstallol = true;
            }
            if (bInstallol == false)
            {

                // A provisional Italian help path, which initRegistrationHelp replaces a few lines
                // later with a language-specific path.
                HelpFile = Application.StartupPath + "\\help\\" + Application.ProductName.Replace(" ", "") + "_IT.chm";

                ClassTranslate.Translate().Init(aggiornamenti.ProductID, Application.StartupPath + "\\Language", ";", true);



                // Registered before any form runs, so unhandled UI-thread exceptions go to the
                // recording handler instead of the default dialog.
                Application.ThreadException += Application_ThreadException;
                //Initialize license and help
                initRegistrationHelp();

                // showSplash turns on the wait cursor, and closeSplash or
                // Application_ThreadException turns it off.
                showSplash();
                ClassTranslate.Translate().DebugMode = false;
                ClassTranslate.Translate().CheckTranslate = false;
                Application.DoEvents();


                Application.Run(new MDI());
            }
        }



        /// <summary>
        /// Shows the list of disabled features only when the license reports the BASIC edition.
        /// Each line is translated by message id, with the Italian text as the default.
        /// </summary>
        static public void infoLimitazioni()
        {
            if (ClassRegistrazione.VersionWP(-1) == ClassRegistrazione.EVersion.BASIC)
            {
                MessageBox.Show(
                    ClassTranslate.Translate().Lr(5130, "La versione BASIC dell'applicazione ha le seguenti limitazioni:") + "\n\r" +
                    "- " + ClassTranslate.Translate().Lr(5131, "Analisi col metodo G.R.M. disabilitata;") + "\n\r" +
                    "- " + ClassTranslate.Translate().Lr(5132, "Filtraggio dei segnali disabilitato;") + "\n\r" +
                    "- " + ClassTranslate.Translate().Lr(5133, "Amplificazione delle tracce bloccata;") + "\n\r" +
                    "- " + ClassTranslate.Translate().Lr(5134, "Report di elaborazione non esportabile;") + "\n\r",
                    Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
        }
        /// <summary>
        /// Records the exception and clears the wait cursor, so a failure during startup or a long
        /// operation does not leave the UI looking busy.
        /// </summary>
        private static void Application_ThreadException(object sender, ThreadExceptionEventArgs e)
        {
            ElencoErrori.Add(e);

            Application.UseWaitCursor = false;
        }


        /// <summary>
        /// Builds a support e-mail from the licensed user's address, with the exception message and
        /// stack trace as the body, and returns whether SenEmail sent it.
        /// </summary>
        static private bool MandaErroreSupporto(ThreadExceptionEventArgs e)
        {
            String email = ClassRegistrazione.LicenzaGPA_WP.Email;
            string mailTo = "support@contoso.example";
            string mailSubject = "Support " + Application.ProductName + " ver. " + Application.ProductVersion;
            String szInput = "";
            String szQuestion = e.Exception.Message + "\n\n" + e.Exception.StackTrace + "\n\n" + szInput;

            return SenEmail(email, mailTo, mailSubject, szQuestion, "");
        }

        /// <summary>
        /// Reads host, port, SSL flag and credentials from application settings. The message goes
        /// to mailTo and to a fixed support address. A file is attached only when FileName is
        /// non-empty. Any failure, including a null FileName or an invalid sender address, returns
        /// false instead of throwing.
        /// </summary>
        static internal bool SenEmail(string mailFrom, string mailTo, string mailSubject, string mailBody, string FileName)
        {
            try
            {
                System.Net.Mail.SmtpClient smtp = new System.Net.Mail.SmtpClient();
                System.Net.Mail.MailMessage email = new System.Net.Mail.MailMessage();

                smtp.Credentials = new System.Net.NetworkCredential(Properties.Settings.Default.SmtpUser, Properties.Settings.Default.SmtpPassword);
                // And config the rest of the connection
                smtp.Port = Properties.Settings.Default.SmtpPort;
                smtp.Host = Properties.Settings.Default.SmtpHost;
                smtp.EnableSsl = Properties.Settings.Default.SmtpEnableSsl;

                email = new System.Net.Mail.MailMessage();
                email.From = new System.Net.Mail.MailAddress(mailFrom);

                email.To.Add(mailTo);
                email.To.Add("support@contoso.example");
                email.Subject = mailSubject;
                email.Body = mailBody;
                if (FileName.Length > 0)
                    email.Attachments.Add(new System.Net.Mail.Attachment(FileName));

                smtp.Send(email);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }



        public static void showSplash()
        {
            Application.UseWaitCursor = true;
            s = new Splash();
            s.ShowInTaskbar = false;
            s.TopMost = true;
            s.StartPosition = FormStartPosition.CenterScreen;




            // Reads the "User" value from the registry section named by the update manager,
            // defaulting to "New user".
            string productCopyrigt = Microsoft.VisualBasic.Interaction.GetSetting(aggiornamenti.KeyReg, aggiornamenti.KeySectionSettings, "User", "New user");
            String strMessage = "Produced By Contoso \n";
            strMessage += "CONTOSO-" + Application.ProductName + " " + Application.ProductVersion + "\n";

            s.LabelInfoGen.Text = strMessage;
            s.LabelProductName.Text = Application.ProductName;


            s.LabelCodeArt.Text = "ID:" + Program.aggiornamenti.ProductID.ToString() + "-V:" + Application.ProductVersion;
            s.LabelVMaior.Text = Application.ProductVersion.Substring(0, 4);

            s.Show();

            // Lets the splash paint before the main form is built.
            Application.DoEvents();
        }

        public static void closeSplash()
        {
            if (s != null)
                s.Close();

            Application.UseWaitCursor = false;
        }



        #region License&Help



        /// <summary>
        /// Maps the current translation language to one of five codes, with English for anything
        /// else. It then picks the help file, falling back from that language to English and then
        /// to Italian; the Italian path is kept even when that file does not exist. Finally it
        /// creates and initializes the shared license object. Any exception shows its message and
        /// skips the remaining license setup.
        /// </summary>
        static public void initRegistrationHelp()
        {
            try
            {                
                string lang;
                
                switch (ClassTranslate.Translate().CurrentLanguage)
                {
                    case "IT":
                        lang = "IT";
                        break;
                    case "EN":
                        lang = "EN";
                        break;
                    case "ES":
                        lang = "ES";
                        break;
                    case "FR":
                        lang = "FR";
                        break;
                    case "RO":
                        lang = "RO";
                        break;
                    default:
                        lang = "EN";
                        break;
                }

                HelpFile = Application.StartupPath + "\\Help\\" + Application.ProductName.Replace(" ", "") +
                           "_" + lang + ".chm";
                if (!(File.Exists(HelpFile)))
                    HelpFile = Application.StartupPath + "\\Help\\" + Application.ProductName.Replace(" ", "") +
                               "_EN.chm";

                if (!(File.Exists(HelpFile)))
                    HelpFile = Application.StartupPath + "\\Help\\" + Application.ProductName.Replace(" ", "") +
                               "_IT.chm";

                ClassRegistrazione.LicenzaGPA_WP = new RenbeRel.Class_WPActivation();

                string prodId = aggiornamenti.ProductID.ToString();

                // Product id, language and URL path are passed by reference to the license
                // object's Init.
                ClassRegistrazione.LicenzaGPA_WP.Init(ref prodId, ref lang,
                    ref ClassRegistrazione.URLPATH);


                ClassRegistrazione.LicenzaGPA_WP.version = Application.ProductVersion;
                ClassRegistrazione.LicenzaGPA_WP.keysoft = aggiornamenti.KeyReg;


                ClassRegistrazione.LicenzaGPA_WP.KeyRegSoft_DTR = 4;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
        }




        #endregion



    }
}
