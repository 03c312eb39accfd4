using GeoDropBoxLogin.classes;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace GeoDropBoxLogin
{
    /// <summary>
    /// Drop-down panel of the signed-in account: picture, name and username, a link to sign in
    /// with another account and the sign-out button. It closes when it loses the focus.
    /// </summary>
    internal class LoggedPanel : Form
    {
        public static event EventHandler RequestNewLoginEvent;

        private readonly SDKManager manager;
        internal readonly LinkLabel otherAccountLink = new LinkLabel { Location = new Point(84, 58), AutoSize = true };
        internal readonly Button disconnectButton = new Button { Location = new Point(84, 84), AutoSize = true };

        public LoggedPanel(SDKManager manager)
        {
            this.manager = manager;
            FormBorderStyle = FormBorderStyle.None;
            StartPosition = FormStartPosition.Manual;
            ShowInTaskbar = false;
            BackColor = Color.White;
            Size = new Size(280, 120);

            Controls.Add(new PictureBox { Image = manager.GetImage(), SizeMode = PictureBoxSizeMode.Zoom, Bounds = new Rectangle(10, 10, 64, 64) });
            Controls.Add(new Label { Text = manager.GetNameSurname(), Font = new Font("Segoe UI", 11, FontStyle.Bold), Location = new Point(84, 10), AutoSize = true });
            Controls.Add(new Label { Text = manager.GetUsername(), ForeColor = Color.Gray, Location = new Point(84, 36), AutoSize = true });
            otherAccountLink.Text = Languages.ST_LoginAltroAccount;
            disconnectButton.Text = Languages.ST_Disconnect;
            Controls.Add(otherAccountLink);
            Controls.Add(disconnectButton);

            otherAccountLink.LinkClicked += (s, e) =>
            {
                Close();
                RequestNewLoginEvent?.Invoke(this, EventArgs.Empty);
            };
            // Signing out also forgets the remembered login.
            disconnectButton.Click += (s, e) =>
            {
                manager.ClearUser();
                manager.SaveInRegistry("", "");
                Close();
            };
            Deactivate += (s, e) => Close();
            Paint += (s, e) => Utility.AddBorder(e, Color.Gray);
        }
    }
}
