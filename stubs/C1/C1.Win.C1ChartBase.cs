// A small stand-in for the ComponentOne chart base class, written for this project from its callers:
// the control both chart stand-ins derive from; it renders itself to images and prints.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;

namespace C1.Win.C1ChartBase
{
    public class baseChart : Control, ISupportInitialize
    {
        public baseChart()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            BackColor = Color.White;
        }

        // The designer's saved layout; the stand-in keeps the string and starts from its own defaults.
        public string PropBag { get; set; }

        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        // Draws the chart into g within r.
        protected virtual void Render(Graphics g, Rectangle r) { }

        protected override void OnPaint(PaintEventArgs e)
        {
            Render(e.Graphics, ClientRectangle);
            base.OnPaint(e);
        }

        public Image GetImage(ImageFormat format) { return GetImage(format, Size); }
        // A picture of the chart at the size (the control's when empty), on white where the chart is transparent.
        Image GetImage(ImageFormat format, Size size)
        {
            if (size.Width <= 0 || size.Height <= 0) size = Size;
            var bmp = new Bitmap(Math.Max(1, size.Width), Math.Max(1, size.Height));
            using (var g = Graphics.FromImage(bmp))
            {
                using (var b = new SolidBrush(BackColor.A == 0 ? Color.White : BackColor)) g.FillRectangle(b, 0, 0, bmp.Width, bmp.Height);
                Render(g, new Rectangle(0, 0, bmp.Width, bmp.Height));
            }
            return bmp;
        }

        // Copies the picture to the clipboard.
        public void SaveImage(ImageFormat format)
        {
            using (var img = GetImage(format, Size)) Clipboard.SetImage(img);
        }
        public void SaveImage(string fileName, ImageFormat format) { SaveImage(fileName, format, Size); }
        public void SaveImage(string fileName, ImageFormat format, Size size)
        {
            using (var img = GetImage(format, size)) img.Save(fileName, format == ImageFormat.Emf ? ImageFormat.Png : format);
        }

        protected void PrintImage(bool preview)
        {
            var doc = new System.Drawing.Printing.PrintDocument();
            doc.PrintPage += (s, e) =>
            {
                using (var img = GetImage(ImageFormat.Bmp)) e.Graphics.DrawImage(img, e.MarginBounds.Location);
            };
            try
            {
                if (preview) using (var dlg = new PrintPreviewDialog { Document = doc }) dlg.ShowDialog(this);
                else doc.Print();
            }
            catch (Exception ex) { MessageBox.Show(ex.Message); }
        }
    }
}
