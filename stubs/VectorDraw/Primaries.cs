// A small stand-in for the VectorDraw library, written for this project: the base of every
// drawing object and entity, text styles, images, layouts, blocks, lights and dimension styles.
using System;
using System.Drawing;
using System.IO;
using VectorDraw.Geometry;
using VectorDraw.Professional.Constants;
using VectorDraw.Professional.vdCollections;
using VectorDraw.Professional.vdObjects;
using VectorDraw.Render;

namespace VectorDraw.Professional.vdPrimaries
{
    /// <summary>An object that may belong to a document.</summary>
    public class vdPrimary : IDisposable
    {
        public string Name { get; set; } = "";
        public vdDocument Document { get; private set; }

        public void SetUnRegisterDocument(vdDocument document) { Document = document; }
        /// <summary>Takes the document's defaults; the stand-in's defaults are set at construction.</summary>
        public virtual void setDocumentDefaults() { }
        public virtual void Update() { }
        public void Dispose() { }
    }

    /// <summary>A drawable entity: pen, line type and weight, box, transformation.</summary>
    public abstract class vdFigure : vdPrimary
    {
        public vdColor PenColor { get; set; } = new vdColor(Color.Black);
        public VdConstLineWeight LineWeight { get; set; }
        public vdLinetype LineType { get; set; }
        public bool Visible { get; set; } = true;

        /// <summary>Emits the entity's lines, fills, texts and images.</summary>
        internal abstract void Draw(vdDrawSink sink);
        /// <summary>Moves, turns or scales the entity's defining points by m.</summary>
        public abstract void Transformby(Matrix m);

        public virtual Box BoundingBox
        {
            get
            {
                var box = new BoxSink();
                Draw(box);
                return box.Box;
            }
        }

        internal virtual vdFigure Copy() { return (vdFigure)MemberwiseClone(); }

        internal string FontName
        {
            get
            {
                var font = Document?.TextStyles.Standard.FontFile;
                if (string.IsNullOrEmpty(font)) return "Arial";
                // A font file name (verdana.ttf, txt.shx) names its family.
                var ext = Path.GetExtension(font).ToLowerInvariant();
                return ext == ".ttf" || ext == ".otf" || ext == ".shx" ? Path.GetFileNameWithoutExtension(font) : font;
            }
        }
    }

    public class TextstyleExtra
    {
        public bool IsUnderLine { get; set; }
        public bool IsStrikeOut { get; set; }
    }

    public class vdTextstyle : vdPrimary
    {
        public string FontFile { get; set; } = "Arial";
        public double Height { get; set; }
        public TextstyleExtra Extra { get; } = new TextstyleExtra();
    }

    public class vdLinetype : vdPrimary
    {
    }

    public class vdHatchPattern : vdPrimary
    {
    }

    public class vdDimstyle : vdPrimary
    {
        public int DecimalPrecision { get; set; } = 2;
        public double ArrowSize { get; set; } = 0.18;
        public double TextHeight { get; set; } = 0.18;
    }

    public class vdLight : vdPrimary
    {
        public bool ApplyShadow { get; set; }
        public gPoint Position { get; set; } = new gPoint();
        public double SpotFallOff { get; set; }
        public Vector SpotDirection { get; set; } = new Vector(0, 0, -1);
        public bool Enable { get; set; } = true;
    }

    /// <summary>The bitmap behind an image definition.</summary>
    public class vdImageBitmap
    {
        internal Bitmap Bitmap;
        public void SelectImage(Bitmap bitmap) { Bitmap = bitmap; }
    }

    /// <summary>An image that image entities and image fills show; loaded from FileName or selected.</summary>
    public class vdImageDef : vdPrimary
    {
        string fileName = "";

        public vdImageDef() { }
        public vdImageDef(vdDocument document) { SetUnRegisterDocument(document); }

        public vdImageBitmap Image { get; } = new vdImageBitmap();

        public string FileName
        {
            get { return fileName; }
            set
            {
                fileName = value ?? "";
                if (Name.Length == 0) Name = Path.GetFileName(fileName);
                Image.Bitmap = File.Exists(fileName) ? Load(fileName) : null;
            }
        }

        // Read through a stream, so that the file stays free and backslash paths resolve as files do.
        static Bitmap Load(string fileName)
        {
            using (var stream = File.OpenRead(fileName))
            using (var bitmap = new Bitmap(stream))
                return new Bitmap(bitmap);
        }

        /// <summary>Size in pixels.</summary>
        public int Width { get { return Image.Bitmap?.Width ?? 0; } }
        public int Height { get { return Image.Bitmap?.Height ?? 0; } }

        /// <summary>Keeps the bitmap in the document rather than only the file name.</summary>
        public void EmbedImage() { if (Name.Length == 0) Name = "image" + GetHashCode(); }
    }

    /// <summary>A named group of entities that inserts place.</summary>
    public class vdBlock : vdPrimary
    {
        public vdEntities Entities { get; } = new vdEntities();
        public gPoint Origin { get; set; } = new gPoint();
    }

    /// <summary>A drawing space: its entities, background, view and printer.</summary>
    public class vdLayout : vdPrimary
    {
        public vdLayout()
        {
            Printer = new vdPrint();
            Printer.SetLayout(this);
        }

        public vdEntities Entities { get; } = new vdEntities();
        public Color BkColorEx { get; set; } = Color.White;
        public bool ShowUCSAxis { get; set; }
        public bool DisableShowPrinterPaper { get; set; }
        public vdPrint Printer { get; }
        public GridMeasured GridMeasure { get; } = new GridMeasured();

        // The view: centre and height in view coordinates (after the 3D view turn), and the turn.
        internal gPoint ViewCenter;
        internal double ViewSize;
        Matrix viewMatrix = new Matrix();
        internal Matrix ViewMatrix { get { return viewMatrix; } set { viewMatrix = value; cached = null; } }
        internal bool ViewSet;

        /// <summary>The box that holds every visible entity, in drawing units.</summary>
        public Box GetExtents() { return Extents(null); }

        Box cached;
        int cachedCount = -1;

        /// <summary>The extents through the view turn, kept until the number of entities changes.</summary>
        internal Box CachedExtents()
        {
            if (cached == null || cachedCount != Entities.Count) { cached = Extents(ViewMatrix); cachedCount = Entities.Count; }
            return cached;
        }

        internal Box Extents(Matrix view)
        {
            var box = new BoxSink(view);
            foreach (vdFigure f in Entities)
                if (f.Visible) f.Draw(box);
            return box.Box;
        }

        /// <summary>Shows the window between two corners.</summary>
        public void ZoomWindow(gPoint p1, gPoint p2)
        {
            var a = ViewMatrix.Transform(p1);
            var b = ViewMatrix.Transform(p2);
            SetView(new gPoint((a.x + b.x) / 2, (a.y + b.y) / 2), Math.Abs(a.x - b.x), Math.Abs(a.y - b.y));
            Document?.Redraw(false);
        }

        /// <summary>Centres the view on c so that a w x h window fits the control.</summary>
        internal void SetView(gPoint c, double w, double h)
        {
            Document?.PushView(this);
            var size = Document?.ClientSize ?? new Size(400, 300);
            double aspect = size.Height > 0 ? (double)size.Width / size.Height : 1;
            double viewSize = Math.Max(h, w / aspect);
            ViewCenter = c;
            ViewSize = viewSize > 0 ? viewSize : 1;
            ViewSet = true;
        }

        internal void ZoomExtents()
        {
            var box = Extents(ViewMatrix);
            if (box.IsEmpty) return;
            SetView(box.MidPoint, box.Width * 1.05, box.Height * 1.05);
        }

        /// <summary>Recomputes the view so that the layout shows again.</summary>
        public void Refresh() { Document?.Redraw(false); }

        /// <summary>The topmost entity whose box holds the pixel point, widened by aperture pixels.</summary>
        public vdFigure GetEntityFromPoint(Point pixel, int aperture, bool skipLocked)
        {
            if (Document == null) return null;
            var view = Document.ViewOf(this);
            int margin = Math.Max(aperture, 3);
            for (int i = Entities.Count - 1; i >= 0; i--)
            {
                var f = Entities[i];
                if (!f.Visible) continue;
                var box = new BoxSink(view.ScreenMatrix);
                f.Draw(box);
                if (box.Box.IsEmpty) continue;
                if (pixel.X >= box.Box.Min.x - margin && pixel.X <= box.Box.Max.x + margin &&
                    pixel.Y >= box.Box.Min.y - margin && pixel.Y <= box.Box.Max.y + margin)
                    return f;
            }
            return null;
        }
    }
}
