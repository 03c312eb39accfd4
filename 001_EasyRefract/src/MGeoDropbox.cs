/*
 * Puts a user button on the ribbon's configuration toolbar, optionally followed by a blank label.
 * The button takes the manager's picture and a no-user caption when it is built, then updates both
 * from the user-changed event. A click passes control to the controls manager: the logged-in panel
 * beside the ribbon, or the login form.
 */
using System;
using C1.Win.C1Ribbon;
using CyveVel;
using CyveVel.Model;
using GeoDropBoxLogin;
using GeoDropBoxLogin.classes;

namespace EasyRefract
{
    /// <summary>
    /// The cloud projects button on the ribbon's toolbar: it shows the signed-in user and opens
    /// the login form or the user's panel.
    /// </summary>
    internal static class MGeoDropbox
    {
        /// <summary>
        /// Eight spaces are the label's only content, so the label takes up width after the button.
        /// </summary>
        private const string _fakePadding = "        ";

        public static RibbonButton AttachToC1Ribbon(ControlsManager cMng, C1Ribbon ribbon, bool addPadding = true)
        {
            RibbonButton btn = new CustomC1Button(cMng);
            ribbon.ConfigToolBar.Items.Add(btn);
            if (addPadding)
                ribbon.ConfigToolBar.Items.Add(new RibbonLabel(_fakePadding));
            return btn;
        }

        private class CustomC1Button : RibbonButton
        {
            private readonly ControlsManager cMng;

            public CustomC1Button(ControlsManager cMng)
            {
                this.cMng = cMng;
                LargeImage = cMng.Manager.GetImage();
                SmallImage = LargeImage;
                Text = Languages.GetNoUserString();
                cMng.Manager.CurrentUserChangedEvent += Manager_CurrentUserChangedEvent;
            }

            private void Manager_CurrentUserChangedEvent(object sender, Utente e)
            {
                Text = ((SDKManager)sender).GetNameSurname().Trim();
                LargeImage = ((SDKManager)sender).GetImage();
                SmallImage = LargeImage;
            }

            protected override void OnClick(EventArgs e)
            {
                base.OnClick(e);
                if (cMng.Logged)
                {
                    // The panel opens at the ribbon's right edge, lower when the quick access
                    // toolbar shows: a ribbon at screen (100, 200), 800 wide, with it visible
                    // gives (900, 250).
                    int delta = Ribbon.Qat.Visible ? 50 : 25;
                    cMng.ShowLoggedPanel(Ribbon.PointToScreen(Ribbon.Location).X + Ribbon.Width, Ribbon.PointToScreen(Ribbon.Location).Y + delta);
                }
                else
                    cMng.ShowLoginForm();
            }
        }
    }
}
