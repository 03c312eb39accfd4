// A small stand-in for the ComponentOne rich tooltip (C1.Win.C1SuperTooltip), written for this project.
// It shows its text (markup tags removed) in a standard ToolTip.
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace C1.Win.C1SuperTooltip
{
    public class C1SuperTooltip : Component
    {
        private readonly ToolTip _tip = new ToolTip();

        public C1SuperTooltip() { }
        public C1SuperTooltip(IContainer container) { container?.Add(this); }

        /// <summary>
        /// Font and MaximumWidth are only stored here and never reach the ToolTip, unlike the
        /// ComponentOne tooltip, where they set its text font and widest size.
        /// </summary>
        public Font Font { get; set; }
        public RightToLeft RightToLeft { get; set; }
        public int AutoPopDelay { get { return _tip.AutoPopDelay; } set { _tip.AutoPopDelay = value; } }
        public bool HitTestVisible { get; set; }
        public int MaximumWidth { get; set; }

        private static string Plain(string text)
        {
            return Regex.Replace(Regex.Replace(text ?? "", @"<br\s*/?>", "\n", RegexOptions.IgnoreCase), "<[^>]*>", "");
        }

        public void Show(string text, Control control) { Show(text, control, new Point(0, control.Height)); }

        public void Show(string text, Control control, Point location)
        {
            _shownOn = control;
            _tip.Show(Plain(text), control, location);
        }

        public void Hide()
        {
            if (_shownOn != null) _tip.Hide(_shownOn);
            _shownOn = null;
        }

        public void Hide(Control control)
        {
            _tip.Hide(control);
            if (_shownOn == control) _shownOn = null;
        }

        private Control _shownOn;

        protected override void Dispose(bool disposing)
        {
            if (disposing) _tip.Dispose();
            base.Dispose(disposing);
        }
    }
}
