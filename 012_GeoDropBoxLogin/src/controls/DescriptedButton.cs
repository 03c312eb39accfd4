/*
 * Draws a WinForms button as a title line, a smaller grey description below it and an optional
 * image on the left, in place of the usual centred text. Each property setter invalidates the
 * control, so OnPaint redraws with the new value. OnTextChanged keeps Text empty, so the base
 * button paints no label of its own.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace GeoDropBoxLogin.controls
{
    
    internal class DescriptedButton : Button
    {
        private string description = "Description";
        private string title = "Title";
        private Image imageDescripted;
        private Font fontDescription = new Font("Segoe UI",8);
        private Color foreColorDescription = Color.Gray;

        public string Title { get => title; set { title = value; Invalidate(); } }
        public string Description { get => description; set { description = value; Invalidate();} }
        public Image ImageDescripted { get => imageDescripted; set { imageDescripted = value; Invalidate();} }
        public Font FontDescription { get => fontDescription; set { fontDescription = value; Invalidate();} }
        public Color ForeColorDescription { get => foreColorDescription; set { foreColorDescription = value; Invalidate();} }

        public DescriptedButton()
        {
            Font = new Font("Segoe UI",12);
            FlatStyle = FlatStyle.Flat;
            Size = new Size(300, 75);
            BackColor = Color.FromKnownColor(KnownColor.Control);
            Padding = new Padding(7);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            // Clearing Text fires this override once more, but the value no longer changes, so it
            // stops there; base.OnTextChanged is never called, so the TextChanged event is not
            // raised.
            Text = "";
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int imgSize = 50;
            Rectangle contentBounds = new Rectangle(ClientRectangle.X + Padding.Left, ClientRectangle.Y + Padding.Top, 
                ClientRectangle.Width - Padding.Horizontal, ClientRectangle.Height - Padding.Vertical);
            // This centres a 50-pixel square vertically: at the default 300x75 size with padding
            // 7, the content Y is 7 and its height is 61, so 7 + 30.5 - 25 = 12.5, which rounds up
            // to 13.
            Rectangle figureBounds = new Rectangle(contentBounds.X,(int)Math.Ceiling(contentBounds.Y + contentBounds.Height * 0.5- imgSize*0.5),imgSize,imgSize);
            // The title sits to the right of the image area and is one measured line tall; the
            // width is 286 - 50 = 236 at the default size.
            Rectangle titleBounds = new Rectangle(figureBounds.Right, contentBounds.Y,
                contentBounds.Width - figureBounds.Width,(int)e.Graphics.MeasureString(Title,Font).Height);
            Rectangle descriptionBounds = new Rectangle(titleBounds.Left, titleBounds.Bottom, 
                titleBounds.Width, contentBounds.Height - titleBounds.Height);

            using (SolidBrush sb = new SolidBrush(ForeColor))
                e.Graphics.DrawString(Title, Font, sb, titleBounds);
            using (SolidBrush sb = new SolidBrush(ForeColorDescription))
                e.Graphics.DrawString(Description, FontDescription, sb, descriptionBounds);
            
            // Each dimension is capped at 50, so smaller images keep their size and larger ones
            // are squeezed into the square.
            if (imageDescripted != null)
                e.Graphics.DrawImage(imageDescripted, new Rectangle(
                    figureBounds.X,figureBounds.Y,
                    Math.Min(imageDescripted.Width,figureBounds.Width),
                    Math.Min(imageDescripted.Height,figureBounds.Height)));
            
            // A white layer at alpha 110 of 255 fades the whole repainted area while the button is
            // disabled.
            if (!Enabled)
                using(SolidBrush sb = new SolidBrush(Color.FromArgb(110, Color.White)))
                    e.Graphics.FillRectangle(sb, e.ClipRectangle);
        }
    }
}
