// A small stand-in for the VectorDraw library, written for this project: the document that holds
// layouts, styles and images and draws its active layout; colours, fills, grid and printing.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;
using VectorDraw.Geometry;
using VectorDraw.Professional.ActionUtilities;
using VectorDraw.Professional.Constants;
using VectorDraw.Professional.Control;
using VectorDraw.Professional.vdCollections;
using VectorDraw.Professional.vdPrimaries;
using VectorDraw.Render;

namespace VectorDraw.Professional.vdObjects
{
    /// <summary>A colour; pens draw it opaque, fills with AlphaBlending when that is set.</summary>
    public class vdColor
    {
        Color color = Color.Black;

        public vdColor() { }
        public vdColor(Color color) { this.color = color; IsSet = true; }

        internal bool IsSet;

        public Color SystemColor
        {
            get { return color; }
            set { color = value; IsSet = true; }
        }

        /// <summary>0 keeps fills opaque; otherwise the fill's alpha (0-255).</summary>
        public byte AlphaBlending { get; set; }

        /// <summary>An index into the usual 255-colour CAD palette.</summary>
        public int ColorIndex
        {
            // The getter always gives 0 in this stub, even after a palette index has been set,
            // unlike VectorDraw's vdColor, which returns the index that was set.
            get { return 0; }
            set { SystemColor = FromIndex(value); }
        }

        internal Color FillColor { get { return Color.FromArgb(AlphaBlending != 0 ? AlphaBlending : 255, color); } }

        static Color FromIndex(int i)
        {
            Color[] first = { Color.Black, Color.Red, Color.Yellow, Color.Lime, Color.Cyan, Color.Blue, Color.Magenta, Color.Black, Color.Gray, Color.LightGray };
            if (i >= 0 && i < first.Length) return first[i];
            if (i >= 250) return Color.FromArgb(51 * (i - 250), 51 * (i - 250), 51 * (i - 250));
            // 10-249: hue steps of 15 degrees, ten shades each (even = full, odd = pale; darker down the row).
            double hue = (i / 10 - 1) * 15, value = 1 - (i % 10) / 2 * 0.2, sat = i % 2 == 0 ? 1 : 0.5;
            double c = value * sat, x = c * (1 - Math.Abs(hue / 60 % 2 - 1)), m = value - c;
            double r = 0, g = 0, b = 0;
            if (hue < 60) { r = c; g = x; } else if (hue < 120) { r = x; g = c; } else if (hue < 180) { g = c; b = x; }
            else if (hue < 240) { g = x; b = c; } else if (hue < 300) { r = x; b = c; } else { r = c; b = x; }
            return Color.FromArgb((int)((r + m) * 255), (int)((g + m) * 255), (int)((b + m) * 255));
        }
    }

    /// <summary>How a closed figure is filled.</summary>
    public class vdHatchProperties
    {
        public VdConstFill FillMode { get; set; }
        public vdColor FillColor { get; set; } = new vdColor();
        public vdColor FillBkColor { get; set; } = new vdColor();
        public vdImageDef HatchImage { get; set; }
        public vdHatchPattern HatchPattern { get; set; }
        public double HatchScale { get; set; } = 1;

        internal vdHatchProperties Copy() { return (vdHatchProperties)MemberwiseClone(); }
    }

    public class vdViewCube
    {
        [Flags]
        public enum ViewCubeDisplayFlags
        {
            None = 0,
            Visible = 1,
        }

        public ViewCubeDisplayFlags Display { get; set; }
    }

    /// <summary>The values written along the grid's lines.</summary>
    public class GridMeasured
    {
        public enum GridMeasuredValuesPlacementFlag
        {
            None = 0,
            LeftBottom = 2,
        }

        public vdColor TextColor { get; set; } = new vdColor(Color.Black);
        public VdConstLineWeight LineWeight { get; set; }
        public GridMeasuredValuesPlacementFlag Placement { get; set; }
    }

    public class vdRenderGlobalProperties
    {
        public Color GridColor { get; set; } = Color.LightGray;
    }

    /// <summary>Page margins in hundredths of an inch.</summary>
    public class MARGINS
    {
        public int Left, Top, Right, Bottom;
        public MARGINS(int left, int top, int right, int bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
    }

    /// <summary>The document: layouts (Model first), styles, images, the view and its commands.</summary>
    public class vdDocument
    {
        readonly Stack<Tuple<vdLayout, gPoint, double, bool>> views = new Stack<Tuple<vdLayout, gPoint, double, bool>>();
        vdLayout activeLayout;

        internal VectorDrawBaseControl Control;

        public vdDocument()
        {
            CommandAction = new vdCommandAction(this);
            ActiveRender = new vdRender(this);
            New();
        }

        public vdLayout Model { get; private set; }
        public vdLayouts LayOuts { get; private set; }
        public vdTextstyles TextStyles { get; private set; }
        public vdImages Images { get; private set; }
        public vdLights Lights { get; private set; }
        public vdDimstyles DimStyles { get; private set; }
        public vdLineTypes LineTypes { get; private set; }
        public vdHatchPatterns HatchPatterns { get; private set; }
        public vdBlocks Blocks { get; private set; }
        public vdCommandAction CommandAction { get; }
        public vdRender ActiveRender { get; }
        public vdViewCube ViewCube { get; } = new vdViewCube();
        public vdRenderGlobalProperties GlobalRenderProperties { get; } = new vdRenderGlobalProperties();

        public string FileName { get; set; } = "";
        public bool EnableAutoGripOn { get; set; }
        public bool ShowUCSAxis { get; set; }
        public Box Limits { get; set; }
        public bool GridMode { get; set; }
        public double GridSpaceX { get; set; } = 1;
        public double GridSpaceY { get; set; } = 1;
        public vdRender.GridDrawingStyle GridStyle { get; set; } = vdRender.GridDrawingStyle.Lines;
        /// <summary>The last 3D view or shading command given (the stand-in draws wireframe).</summary>
        internal string RenderMode = "";

        public vdLayout ActiveLayOut
        {
            get { return activeLayout; }
            set { activeLayout = value ?? Model; Redraw(false); }
        }

        /// <summary>The visible height in drawing units.</summary>
        public double ViewSize { get { return ViewOf(ActiveLayOut).Size; } }

        /// <summary>Empties the document: a new Model layout and empty collections.</summary>
        public void New()
        {
            LayOuts = new vdLayouts { Owner = this };
            TextStyles = new vdTextstyles { Owner = this };
            Images = new vdImages { Owner = this };
            Lights = new vdLights { Owner = this };
            DimStyles = new vdDimstyles { Owner = this };
            LineTypes = new vdLineTypes { Owner = this };
            HatchPatterns = new vdHatchPatterns { Owner = this };
            Blocks = new vdBlocks { Owner = this };
            Model = new vdLayout { Name = "Model" };
            Model.SetUnRegisterDocument(this);
            activeLayout = Model;
            views.Clear();
            FileName = "";
            Limits = null;
            GridMode = false;
            Redraw(false);
        }

        /// <summary>Adds the standard text style and dimension style.</summary>
        public void EnsureDefaults()
        {
            TextStyles.Add("Standard");
            DimStyles.Add("Standard");
        }

        /// <summary>
        /// The regen argument is ignored here and the call only invalidates the control, whereas
        /// VectorDraw regenerates the figures' display data before redrawing when regen is true.
        /// </summary>
        public void Redraw(bool regen) { Control?.Invalidate(); }

        internal Size ClientSize
        {
            get
            {
                var s = Control?.ClientSize ?? Size.Empty;
                return s.Width > 0 && s.Height > 0 ? s : new Size(800, 600);
            }
        }

        /// <summary>The layout's view; a layout never zoomed shows its extents.</summary>
        internal ViewState ViewOf(vdLayout layout, Size? size = null)
        {
            var s = size ?? ClientSize;
            if (!layout.ViewSet) return ViewState.Fit(size == null ? layout.CachedExtents() : layout.Extents(layout.ViewMatrix), layout.ViewMatrix, s.Width, s.Height);
            return new ViewState { View = layout.ViewMatrix, Center = layout.ViewCenter, Size = layout.ViewSize, W = s.Width, H = s.Height };
        }

        internal void PushView(vdLayout layout)
        {
            var v = ViewOf(layout);
            views.Push(Tuple.Create(layout, v.Center, v.Size, layout.ViewSet));
        }

        internal void PreviousView()
        {
            if (views.Count == 0) return;
            var v = views.Pop();
            v.Item1.ViewCenter = v.Item2;
            v.Item1.ViewSize = v.Item3;
            v.Item1.ViewSet = v.Item4;
            Redraw(false);
        }

        /// <summary>The cursor's position in drawing coordinates.</summary>
        public gPoint CCS_CursorPos()
        {
            var p = Control?.LastMouse ?? Point.Empty;
            return ViewOf(ActiveLayOut).ToDrawing(p.X, p.Y);
        }

        /// <summary>Draws the active layout onto g, an area of the given size.</summary>
        internal void Draw(Graphics g, Size size)
        {
            var layout = ActiveLayOut;
            g.Clear(layout.BkColorEx);
            var view = ViewOf(layout, size);
            DrawLayout(g, layout, view);
            if (ShowUCSAxis)
            {
                using (var x = new Pen(Color.Red, 2)) g.DrawLine(x, 12, size.Height - 12, 42, size.Height - 12);
                using (var y = new Pen(Color.Green, 2)) g.DrawLine(y, 12, size.Height - 12, 12, size.Height - 42);
            }
        }

        internal void DrawLayout(Graphics g, vdLayout layout, ViewState view)
        {
            if (GridMode) DrawGrid(g, layout, view);
            var sink = new GdiSink(g, view);
            foreach (vdFigure f in layout.Entities)
                if (f.Visible) f.Draw(sink);
        }

        // Grid lines (or points) over the limits, each GridSpaceX/Y, with their values along the left and bottom.
        void DrawGrid(Graphics g, vdLayout layout, ViewState view)
        {
            var box = Limits ?? layout.GetExtents();
            if (box.IsEmpty || GridSpaceX <= 0 || GridSpaceY <= 0) return;
            if (box.Width / GridSpaceX > 500 || box.Height / GridSpaceY > 500) return;
            var m = view.ScreenMatrix;
            var color = layout.GridMeasure.TextColor.SystemColor;
            using (var pen = new Pen(GlobalRenderProperties.GridColor))
            using (var brush = new SolidBrush(Color.FromArgb(255, color)))
            using (var font = new Font("Arial", 9, GraphicsUnit.Pixel))
            {
                bool labels = layout.GridMeasure.Placement != GridMeasured.GridMeasuredValuesPlacementFlag.None;
                for (double x = box.Left; x <= box.Right + GridSpaceX * 1e-6; x += GridSpaceX)
                {
                    var a = m.Transform(new gPoint(x, box.Bottom)); var b = m.Transform(new gPoint(x, box.Top));
                    if (GridStyle == vdRender.GridDrawingStyle.Lines) g.DrawLine(pen, (float)a.x, (float)a.y, (float)b.x, (float)b.y);
                    else for (double y = box.Bottom; y <= box.Top + GridSpaceY * 1e-6; y += GridSpaceY)
                        {
                            var p = m.Transform(new gPoint(x, y));
                            g.FillRectangle(pen.Brush, (float)p.x, (float)p.y, 1, 1);
                        }
                    if (labels) g.DrawString(Math.Round(x, 6).ToString(), font, brush, (float)a.x, (float)a.y + 2);
                }
                for (double y = box.Bottom; y <= box.Top + GridSpaceY * 1e-6; y += GridSpaceY)
                {
                    var a = m.Transform(new gPoint(box.Left, y)); var b = m.Transform(new gPoint(box.Right, y));
                    if (GridStyle == vdRender.GridDrawingStyle.Lines) g.DrawLine(pen, (float)a.x, (float)a.y, (float)b.x, (float)b.y);
                    if (labels)
                    {
                        var text = Math.Round(y, 6).ToString();
                        g.DrawString(text, font, brush, (float)a.x - g.MeasureString(text, font).Width - 2, (float)a.y - 5);
                    }
                }
            }
        }

        /// <summary>A picture of the layout's extents (the current view for the active layout).</summary>
        internal Bitmap ToBitmap(vdLayout layout, int w, int h, bool extents)
        {
            var bitmap = new Bitmap(w, h);
            using (var g = Graphics.FromImage(bitmap))
            {
                g.Clear(layout.BkColorEx);
                var view = extents ? ViewState.Fit(layout.Extents(layout.ViewMatrix), layout.ViewMatrix, w, h) : ViewOf(layout, new Size(w, h));
                DrawLayout(g, layout, view);
            }
            return bitmap;
        }

        /// <summary>Writes the active layout: a picture (bmp, jpg, png, gif, tif), a PDF page, DXF, or the stand-in's XML.</summary>
        public bool ExportToFile(string fileName)
        {
            DrawingFile.Write(this, ActiveLayOut, fileName);
            return true;
        }

        public bool SaveAs(string fileName)
        {
            DrawingFile.Write(this, ActiveLayOut, fileName);
            FileName = fileName;
            return true;
        }

        /// <summary>Asks where to save; Nothing when the dialog is cancelled.</summary>
        public string GetSaveFileNameDlg(string fileName, ref string selectedFilter)
        {
            using (var dialog = new SaveFileDialog())
            {
                dialog.Filter = "DXF (*.dxf)|*.dxf|XML (*.vdml)|*.vdml|PDF (*.pdf)|*.pdf|PNG (*.png)|*.png|JPEG (*.jpg)|*.jpg|BMP (*.bmp)|*.bmp";
                dialog.FileName = fileName ?? "";
                if (dialog.ShowDialog() != DialogResult.OK) return null;
                selectedFilter = Path.GetExtension(dialog.FileName);
                return dialog.FileName;
            }
        }
    }

    /// <summary>Printing of a layout: to the named printer, or into the file the name gives (.pdf, pictures).</summary>
    public class vdPrint : vdPrimary
    {
        vdLayout layout;

        public string PrinterName { get; set; } = "";
        public bool LandScape { get; set; }
        public bool PrintAsAPIWhenPossible { get; set; }
        /// <summary>The part of the drawing printed; the extents when never set.</summary>
        public Box PrintWindow { get; set; } = new Box();
        public MARGINS margins { get; set; } = new MARGINS(50, 50, 50, 50);
        /// <summary>Paper size in hundredths of an inch.</summary>
        public Rectangle paperSize { get; set; } = new Rectangle(0, 0, 827, 1169);

        public void SetLayout(vdLayout layout) { this.layout = layout; }

        vdDocument Doc { get { return layout?.Document ?? Document; } }

        public void PrintExtents() { PrintWindow = layout.GetExtents(); }
        /// <summary>Pages always fit the window to the paper and centre it.</summary>
        public void PrintScaleToFit() { }
        /// <summary>
        /// An empty body in this stub, unlike VectorDraw's vdPrint, which works out an offset that
        /// places the drawing in the middle of the paper.
        /// </summary>
        public void CenterDrawingToPaper() { }
        public void InitializePreviewFormProperties(bool a, bool b, bool c, bool d) { }

        /// <summary>Shows the printer dialog and takes the chosen printer.</summary>
        public DialogResult PrinterSetup()
        {
            using (var dialog = new PrintDialog { Document = UpdatePrinterFromProperties() })
            {
                var result = dialog.ShowDialog();
                if (result == DialogResult.OK) UpdatePropertiesFromPrinter(dialog.Document);
                return result;
            }
        }

        /// <summary>A print document set from these properties that prints the window.</summary>
        public PrintDocument UpdatePrinterFromProperties()
        {
            var document = new PrintDocument();
            if (PrinterName.Length > 0 && !IsFile) document.PrinterSettings.PrinterName = PrinterName;
            document.DefaultPageSettings.Landscape = LandScape;
            document.DefaultPageSettings.Margins = new Margins(margins.Left, margins.Right, margins.Top, margins.Bottom);
            document.PrintPage += (s, e) => { DrawPage(e.Graphics, e.MarginBounds); e.HasMorePages = false; };
            return document;
        }

        public void UpdatePropertiesFromPrinter(PrintDocument document)
        {
            PrinterName = document.PrinterSettings.PrinterName;
            LandScape = document.DefaultPageSettings.Landscape;
        }

        bool IsFile { get { return Path.HasExtension(PrinterName) && DrawingFile.IsFileFormat(PrinterName); } }

        /// <summary>Prints one page; a printer name that is a .pdf or picture path writes that file.</summary>
        public void PrintOut()
        {
            if (IsFile) DrawingFile.Write(Doc, layout, PrinterName, PrintWindow.IsEmpty ? null : PrintWindow, LandScape);
            else UpdatePrinterFromProperties().Print();
        }

        public void PrintOutPage() { PrintOut(); }

        /// <summary>Shows the page as it prints (at 100 pixels an inch), with no printer needed.</summary>
        public void DialogPreview()
        {
            int w = LandScape ? paperSize.Height : paperSize.Width, h = LandScape ? paperSize.Width : paperSize.Height;
            using (var page = new Bitmap(w, h))
            {
                using (var g = Graphics.FromImage(page))
                {
                    g.Clear(Color.White);
                    DrawPage(g, Rectangle.FromLTRB(margins.Left, margins.Top, w - margins.Right, h - margins.Bottom));
                }
                using (var form = new Form { Text = "Preview", Width = 720, Height = 820, StartPosition = FormStartPosition.CenterParent })
                {
                    form.Controls.Add(new PictureBox { Dock = DockStyle.Fill, Image = page, SizeMode = PictureBoxSizeMode.Zoom, BackColor = Color.Gray });
                    form.ShowDialog();
                }
            }
        }

        internal void DrawPage(Graphics g, Rectangle bounds)
        {
            var window = PrintWindow.IsEmpty ? layout.GetExtents() : PrintWindow;
            var view = ViewState.Fit(window, new Matrix(), bounds.Width, bounds.Height);
            view.Left = bounds.Left;
            view.Top = bounds.Top;
            var state = g.Save();
            g.SetClip(bounds);
            Doc.DrawLayout(g, layout, view);
            g.Restore(state);
        }
    }
}
