using System;
using System.Drawing;
using System.Windows.Forms;

namespace GeoDropBoxLogin.controls
{
    /// <summary>
    /// Button that shows the signed-in user's name and picture; a click opens the account panel
    /// below it, or the login form when nobody is signed in.
    /// </summary>
    public class LoginButton : Button
    {
        private readonly ControlsManager cMng;

        public LoginButton(ControlsManager cMng)
        {
            this.cMng = cMng;
            AutoSize = true;
            FlatStyle = FlatStyle.Flat;
            TextImageRelation = TextImageRelation.ImageBeforeText;
            ShowUser();
            cMng.Manager.CurrentUserChangedEvent += (s, u) => ShowUser();
        }

        private void ShowUser()
        {
            Text = cMng.Manager.GetNameSurname().Trim();
            Image = new Bitmap(cMng.Manager.GetImage(), 24, 24);
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (cMng.Logged)
            {
                Point p = PointToScreen(new Point(Width, Height));
                cMng.ShowLoggedPanel(p.X, p.Y);
            }
            else
            {
                cMng.ShowLoginForm();
            }
        }
    }
}
