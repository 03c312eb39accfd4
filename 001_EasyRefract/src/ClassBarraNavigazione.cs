/*
 * Runs the status-bar command box. Setup stores the form and help file that later commands use, so
 * it must run before a help command is typed. Each text change sets the box's tooltip to a
 * suggestion. Enter reads the text and opens help, opens a web page, searches the help index or
 * sends a Ctrl shortcut.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace EasyRefract
{
    /// <summary>
    /// The command box of the status bar: what is typed is completed with a suggestion, and Enter
    /// runs it (help, a web address, a program of the suite, a shortcut key).
    /// </summary>
    internal static class ClassBarraNavigazione
    {
        /// <summary>
        /// Stored by Setup and read only by textBox_KeyPress when it opens help.
        /// </summary>
        private static Form _form;
        private static string _helpFile;

        public static void Setup(Form form, string helpFile)
        {
            _form = form;
            _helpFile = helpFile;
        }

        public static void textBox_TextChanged(object sender, EventArgs e)
        {
            C1.Win.C1Ribbon.RibbonTextBox box = (C1.Win.C1Ribbon.RibbonTextBox)sender;
            string a = box.Text.ToLower();
            // The text is lowercased, so matching ignores case, and the first matching test wins.
            // Text that matches none clears the tooltip.
            string suggerimento = a.Contains("www.goog") ? "www.google.com" : a.Contains("online") ? "DORMETO ONLINE" : a.Contains("@") ? "info@softwarehouse.example" : "";
            box.ToolTip = suggerimento;
        }

        public static void textBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Only Enter runs a command. Every other key returns before the text is read.
            if (e.KeyChar != (char)Keys.Return)
                return;
            // The text keeps its original case, because the help keyword search uses it.
            string a = ((C1.Win.C1Ribbon.RibbonTextBox)sender).Text.Replace("\r\n", "").Trim();
            string nome = a.Replace(">", "").Replace("<", "").Trim().Replace("http://", "").ToUpper();
            try
            {
                // Exact command names are handled first and return.
                switch (nome)
                {
                    case "HELP":
                    case "AIUTO":
                        Help.ShowHelp(_form, _helpFile);
                        return;
                    case "ONLINE":
                    case "FAQ":
                    case "DORMETO ONLINE":
                        Process.Start("http://www.softwarehouse.example/");
                        return;
                }
                // The fallbacks apply in this order. A "WWW" prefix opens the lowercased address,
                // a trailing "?" searches the keyword index for the text without "?", and a single
                // character is sent as Ctrl plus that key (for example "s" becomes "^s"). Anything
                // else does nothing, and the empty catch discards any exception raised while
                // launching.
                if (nome.StartsWith("WWW"))
                    Process.Start("http://" + nome.ToLower());
                else if (nome.EndsWith("?"))
                    Help.ShowHelp(_form, _helpFile, HelpNavigator.KeywordIndex, a.Replace("?", ""));
                else if (nome.Length == 1)
                    SendKeys.Send("^" + nome.ToLower());
            }
            catch (Exception)
            {
            }
        }
    }
}
