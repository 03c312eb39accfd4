/*
 * Holds one SDK manager shared by every login dialog, explorer, logged-in panel and login button
 * it creates, so they all see the same login state. The constructor loads the chosen language
 * before any UI is built. It also hooks the panel's request-new-login event to reopen the login
 * dialog. ShowExplorer tries a login first, opens the explorer only once logged in, and passes the
 * explorer's open event on to subscribers.
 */
using GeoDropBoxLogin.classes;
using static GeoDropBoxLogin.classes.Utility;
using GeoDropBoxLogin.controls;
using System;
using System.Windows.Forms;

namespace GeoDropBoxLogin
{
    public class ControlsManager
    {
        public SDKManager Manager { get { return manager; } }

        public event EventHandler<string> GeoDropBoxOpenEvent;
        public bool Logged { get { return Manager.Logged; } }

        private readonly SDKManager manager = new SDKManager();
        public ControlsManager(Languages.LanguageTags lang)
        {
            // Loaded first so the language strings read on the next line come from the chosen
            // language.
            Languages.LoadLanguage(lang);
            FBD.Description = Languages.ST_FolderBrowserDescription;
            // This is a static event, so a LoggedPanel raising it opens the login dialog through
            // this instance.
            LoggedPanel.RequestNewLoginEvent += LoggedPanel_RequestNewLoginEvent;
        }

        private void LoggedPanel_RequestNewLoginEvent(object sender, EventArgs e)
        {
            ShowLoginForm();
        }

        public void ShowExplorer(string fileForUpload, string[] extensions, string latitude = "",string longitude = "", string description = "")
        {
            if (!manager.Logged)
            {
                LoginForm fl = new LoginForm(manager);
                fl.ShowDialog();
            }
            // Checked again after the modal login closes, so a cancelled or failed login leaves
            // the explorer unshown.
            if (manager.Logged)
            {
                GDBExplorer expl = new GDBExplorer(manager, fileForUpload, extensions, latitude, longitude, description);
                expl.ExplorerOpenEvent += Expl_ExplorerOpenEvent;
                expl.ShowDialog();
            }
        }

        private void Expl_ExplorerOpenEvent(object sender, string e)
        {
            // Passes the explorer's string on unchanged, with this manager as the sender.
            GeoDropBoxOpenEvent?.Invoke(this, e);
            
        }

        public void ShowLoginForm()
        {
            LoginForm fl = new LoginForm(manager);
            fl.ShowDialog();
        }

        public void ShowLoggedPanel(int right, int top)
        {
            LoggedPanel panel = new LoggedPanel(manager);
            // Places the panel by its right edge: right 800 and width 200 give Left 600.
            panel.Left = right - panel.Width;
            panel.Top = top;
            panel.Show();
        }
        public LoginButton GetLoginButton()
        {
            LoginButton btn = new LoginButton(this);
            return btn;
        }

        public LoginButton AttachToForm(Form f, int paddingTop = -1, int paddingRight = -1)
        {
            // The value -1 means the form's padding is used, while an explicit 0 is kept as given.
            if(paddingTop == -1)
            {
                paddingTop = f.Padding.Top;
            }

            if (paddingRight == -1)
            {
                paddingRight = f.Padding.Right;
            }

            LoginButton btn = new LoginButton(this);
            btn.Left = f.Width - paddingRight - btn.Width;
            btn.Top = paddingTop;
            // The anchor keeps the button in the top-right corner when the form is resized.
            btn.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            f.Controls.Add(btn);
            btn.BringToFront();
            return btn;
        }
    }
}
