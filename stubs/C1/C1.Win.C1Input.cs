// A small stand-in for the ComponentOne input library (text box, button, colour picker, label),
// written for this project from the way its forms call it, on the standard WinForms controls.
// Visual styles are accepted and ignored.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Black, Office2007Silver, Office2010Blue, Office2010Black, Office2010Silver, Office2007 = Office2007Blue }

    // A text box whose Value is its text.
    public class C1TextBox : TextBox, ISupportInitialize
    {
        public Color DisabledForeColor { get; set; }
        public VisualStyle VisualStyleBaseStyle { get; set; }

        public object Value { get => Text; set => Text = Convert.ToString(value, CultureInfo.CurrentCulture); }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class C1Label : Label, ISupportInitialize
    {
        public object Value { get => Text; set => Text = Convert.ToString(value, CultureInfo.CurrentCulture); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class C1Button : Button, ISupportInitialize
    {
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBaseStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    // A colour swatch; a click opens the colour dialog.
    public class C1ColorPicker : Control, ISupportInitialize
    {
        Color value = Color.Empty;

        public C1ColorPicker() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }

        public Color Value
        {
            get => value;
            set { this.value = value; Invalidate(); }
        }
        public Color Color { get => Value; set => Value = value; }
        public bool AllowEmpty { get; set; }
        public Padding ImagePadding { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var r = new Rectangle(2, 2, Width - 5, Height - 5);
            if (!value.IsEmpty) using (var b = new SolidBrush(value)) e.Graphics.FillRectangle(b, r);
            e.Graphics.DrawRectangle(SystemPens.ControlDark, r);
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            using (var d = new ColorDialog { Color = value })
                if (d.ShowDialog(this) == DialogResult.OK) Value = d.Color;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
