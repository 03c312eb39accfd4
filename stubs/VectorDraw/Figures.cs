// A small stand-in for the VectorDraw library, written for this project: the entities the
// drawing code adds (lines, polylines, circles, arcs, rectangles, images, texts, dimensions,
// block inserts). Each one emits its lines, fills and texts to a sink that draws or measures.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using VectorDraw.Geometry;
using VectorDraw.Professional.Constants;
using VectorDraw.Professional.vdObjects;
using VectorDraw.Professional.vdPrimaries;
using VectorDraw.Render;

namespace VectorDraw.Professional.vdFigures
{
    /// <summary>A figure that may be filled and extruded.</summary>
    public abstract class vdCurve : vdFigure
    {
        /// <summary>
        /// Thickness is stored but no Draw method in this stub reads it, so curves are always drawn
        /// flat, while VectorDraw extrudes a figure with a nonzero Thickness along its extrusion
        /// direction.
        /// </summary>
        public double Thickness { get; set; }
        public vdHatchProperties HatchProperties { get; set; }

        internal void DrawOutline(vdDrawSink sink, IList<gPoint> points, bool closed)
        {
            if (HatchProperties != null && points.Count > 2) sink.Fill(points, HatchProperties, this);
            sink.Lines(points, closed, this);
        }

        internal override vdFigure Copy()
        {
            var c = (vdCurve)base.Copy();
            if (HatchProperties != null) c.HatchProperties = HatchProperties.Copy();
            return c;
        }
    }

    public class vdLine : vdFigure
    {
        public vdLine() { }
        public vdLine(gPoint start, gPoint end) { StartPoint = start; EndPoint = end; }

        public gPoint StartPoint { get; set; } = new gPoint();
        public gPoint EndPoint { get; set; } = new gPoint();

        internal override void Draw(vdDrawSink sink) { sink.Lines(new[] { StartPoint, EndPoint }, false, this); }

        public override void Transformby(Matrix m) { StartPoint = m.Transform(StartPoint); EndPoint = m.Transform(EndPoint); }
    }

    public class vdPolyline : vdCurve
    {
        public gPoints VertexList { get; set; } = new gPoints();
        public VdConstPlineFlag Flag { get; set; }

        internal override void Draw(vdDrawSink sink) { DrawOutline(sink, VertexList, Flag == VdConstPlineFlag.PlFlagCLOSE); }

        public override void Transformby(Matrix m)
        {
            var points = new gPoints();
            foreach (var p in VertexList) points.Add(m.Transform(p));
            VertexList = points;
        }

        internal override vdFigure Copy()
        {
            var c = (vdPolyline)base.Copy();
            c.VertexList = new gPoints();
            c.VertexList.AddRange(VertexList);
            return c;
        }
    }

    public class vdCircle : vdCurve
    {
        public gPoint Center { get; set; } = new gPoint();
        public double Radius { get; set; }

        internal override void Draw(vdDrawSink sink) { DrawOutline(sink, ArcPoints(Center, Radius, 0, 2 * Math.PI), true); }

        public override void Transformby(Matrix m)
        {
            Radius *= m.ScaleOfX;
            Center = m.Transform(Center);
        }

        internal static List<gPoint> ArcPoints(gPoint c, double r, double start, double sweep)
        {
            int n = Math.Max(4, (int)Math.Ceiling(Math.Abs(sweep) / (Math.PI / 36)));
            var points = new List<gPoint>();
            for (int i = 0; i <= n; i++)
            {
                if (i == n && Math.Abs(sweep) >= 2 * Math.PI) break;
                double a = start + sweep * i / n;
                points.Add(new gPoint(c.x + r * Math.Cos(a), c.y + r * Math.Sin(a), c.z));
            }
            return points;
        }
    }

    /// <summary>An arc drawn counter-clockwise from StartAngle to EndAngle (radians).</summary>
    public class vdArc : vdCircle
    {
        public double StartAngle { get; set; }
        public double EndAngle { get; set; }

        internal override void Draw(vdDrawSink sink)
        {
            double sweep = EndAngle - StartAngle;
            while (sweep <= 0) sweep += 2 * Math.PI;
            while (sweep > 2 * Math.PI) sweep -= 2 * Math.PI;
            sink.Lines(ArcPoints(Center, Radius, StartAngle, sweep), false, this);
        }

        public override void Transformby(Matrix m)
        {
            base.Transformby(m);
            StartAngle += m.AngleOfX;
            EndAngle += m.AngleOfX;
        }
    }

    /// <summary>A rectangle from InsertionPoint, Width along its Rotation and Height across it.</summary>
    public class vdRect : vdCurve
    {
        public gPoint InsertionPoint { get; set; } = new gPoint();
        public virtual double Width { get; set; }
        public virtual double Height { get; set; }
        public double Rotation { get; set; }

        internal gPoint[] Corners()
        {
            double c = Math.Cos(Rotation), s = Math.Sin(Rotation), w = Width, h = Height;
            var p = InsertionPoint;
            return new[]
            {
                p,
                new gPoint(p.x + w * c, p.y + w * s, p.z),
                new gPoint(p.x + w * c - h * s, p.y + w * s + h * c, p.z),
                new gPoint(p.x - h * s, p.y + h * c, p.z),
            };
        }

        internal override void Draw(vdDrawSink sink) { DrawOutline(sink, Corners(), true); }

        public override void Transformby(Matrix m)
        {
            double k = m.ScaleOfX;
            Width *= k;
            Height *= k;
            Rotation += m.AngleOfX;
            InsertionPoint = m.Transform(InsertionPoint);
        }
    }

    /// <summary>An image placed from its lower-left InsertionPoint; KeepAspect makes Height follow Width.</summary>
    public class vdImage : vdRect
    {
        double height;

        vdImageDef definition;

        /// <summary>The image shown; an image without a width takes one pixel of the current view per image pixel.</summary>
        public vdImageDef ImageDefinition
        {
            get { return definition; }
            set
            {
                definition = value;
                if (Width == 0 && value != null) Width = value.Width * (Document != null ? Document.ActiveRender.PixelSize : 1);
            }
        }

        public bool KeepAspect { get; set; }
        public VdConstImg Display { get; set; }

        public override double Height
        {
            get
            {
                var def = ImageDefinition;
                if (def != null && def.Width > 0 && (KeepAspect || height == 0)) return Width * def.Height / def.Width;
                return height;
            }
            set { height = value; }
        }

        internal override void Draw(vdDrawSink sink)
        {
            var c = Corners();
            if (ImageDefinition?.Image.Bitmap != null) sink.Image(ImageDefinition.Image.Bitmap, c[0], c[1], c[3]);
            else sink.Lines(c, true, this);
        }
    }

    /// <summary>One line of text from InsertionPoint, Height high, turned by Rotation (radians).</summary>
    public class vdText : vdFigure
    {
        double height;

        public string TextString { get; set; } = "";
        public gPoint InsertionPoint { get; set; } = new gPoint();
        public double Rotation { get; set; }
        public VdConstHorJust HorJustify { get; set; }
        public VdConstVerJust VerJustify { get; set; }

        /// <summary>The own height, else the standard text style's, else one unit.</summary>
        public double Height
        {
            get
            {
                if (height != 0) return height;
                double h = Document?.TextStyles.Standard.Height ?? 0;
                return h > 0 ? h : 1;
            }
            set { height = value; }
        }

        internal virtual List<string> Lines() { return new List<string> { TextString ?? "" }; }

        /// <summary>The distance between the baselines of two lines.</summary>
        internal const double LineSpacing = 5.0 / 3;

        /// <summary>The text's box in its own coordinates, before ECSMatrix places and turns it.</summary>
        public Box TextBox
        {
            get
            {
                var lines = Lines();
                double h = Height, w = 0;
                foreach (var line in lines) w = Math.Max(w, TextMetrics.Width(line, FontName, h));
                double dx, dy;
                Offset(w, lines.Count, out dx, out dy);
                return new Box(new gPoint(dx, dy - (lines.Count - 1) * LineSpacing * h), new gPoint(dx + w, dy + h));
            }
        }

        /// <summary>Places the text's own coordinates at InsertionPoint, turned by Rotation.</summary>
        public Matrix ECSMatrix
        {
            get
            {
                var m = new Matrix();
                m.RotateZMatrix(Rotation);
                m.TranslateMatrix(InsertionPoint);
                return m;
            }
        }

        // Where the first line's baseline starts, relative to the insertion point.
        void Offset(double width, int lines, out double dx, out double dy)
        {
            double h = Height, total = h + (lines - 1) * LineSpacing * h;
            dx = HorJustify == VdConstHorJust.VdTextHorCenter ? -width / 2 : HorJustify == VdConstHorJust.VdTextHorRight ? -width : 0;
            dy = VerJustify == VdConstVerJust.VdTextVerTop ? -h : VerJustify == VdConstVerJust.VdTextVerCen ? total / 2 - h : VerJustify == VdConstVerJust.VdTextVerBottom ? total - h : 0;
        }

        internal override void Draw(vdDrawSink sink)
        {
            var lines = Lines();
            double h = Height, w = 0;
            foreach (var line in lines) w = Math.Max(w, TextMetrics.Width(line, FontName, h));
            double dx, dy;
            Offset(w, lines.Count, out dx, out dy);
            var ecs = ECSMatrix;
            for (int i = 0; i < lines.Count; i++)
                sink.Text(lines[i], ecs.Transform(new gPoint(dx, dy - i * LineSpacing * h)), h, Rotation, FontName, this);
        }

        public override void Transformby(Matrix m)
        {
            Height = Height * m.ScaleOfX;
            Rotation += m.AngleOfX;
            InsertionPoint = m.Transform(InsertionPoint);
        }
    }

    /// <summary>Text of several lines ("\P" or a line break starts one), wrapped to BoxWidth when set.</summary>
    public class vdMText : vdText
    {
        public double BoxWidth { get; set; }

        internal override List<string> Lines()
        {
            var result = new List<string>();
            var text = (TextString ?? "").Replace("\\P", "\n").Replace("\r\n", "\n").Replace('\r', '\n');
            foreach (var paragraph in text.Split('\n'))
            {
                if (BoxWidth <= 0) { result.Add(paragraph); continue; }
                string line = "";
                foreach (var word in paragraph.Split(' '))
                {
                    string next = line.Length == 0 ? word : line + " " + word;
                    if (line.Length > 0 && TextMetrics.Width(next, FontName, Height) > BoxWidth)
                    {
                        result.Add(line);
                        line = word;
                    }
                    else line = next;
                }
                result.Add(line);
            }
            return result;
        }
    }

    /// <summary>A linear dimension between DefPoint1 and DefPoint2 whose line passes LinePosition.</summary>
    public class vdDimension : vdFigure
    {
        public VdConstDimType dimType { get; set; }
        public gPoint DefPoint1 { get; set; } = new gPoint();
        public gPoint DefPoint2 { get; set; } = new gPoint();
        public gPoint LinePosition { get; set; } = new gPoint();
        /// <summary>The direction of a rotated dimension's line, in radians.</summary>
        public double Rotation { get; set; }
        public double ArrowSize { get; set; }
        public double TextHeight { get; set; }
        public int DecimalPrecision { get; set; } = -1;
        public vdDimstyle Style { get; set; }

        /// <summary>The measured length.</summary>
        internal double Measurement
        {
            get
            {
                double dx = DefPoint2.x - DefPoint1.x, dy = DefPoint2.y - DefPoint1.y;
                if (dimType == VdConstDimType.dimAligned) return Math.Sqrt(dx * dx + dy * dy);
                return Math.Abs(dx * Math.Cos(Rotation) + dy * Math.Sin(Rotation));
            }
        }

        internal override void Draw(vdDrawSink sink)
        {
            gPoint p1 = DefPoint1, p2 = DefPoint2, lp = LinePosition;
            double ux, uy;
            if (dimType == VdConstDimType.dimAligned)
            {
                double len = p1.Distance2D(p2);
                if (len == 0) return;
                ux = (p2.x - p1.x) / len; uy = (p2.y - p1.y) / len;
            }
            else { ux = Math.Cos(Rotation); uy = Math.Sin(Rotation); }
            // The dimension line's ends are the two points projected onto the line through lp.
            double t1 = (p1.x - lp.x) * ux + (p1.y - lp.y) * uy, t2 = (p2.x - lp.x) * ux + (p2.y - lp.y) * uy;
            var a = new gPoint(lp.x + t1 * ux, lp.y + t1 * uy, p1.z);
            var b = new gPoint(lp.x + t2 * ux, lp.y + t2 * uy, p2.z);
            double arrow = ArrowSize > 0 ? ArrowSize : Style?.ArrowSize ?? 0.18;
            double th = TextHeight > 0 ? TextHeight : Style?.TextHeight ?? 0.18;
            int precision = DecimalPrecision >= 0 ? DecimalPrecision : Style?.DecimalPrecision ?? 2;
            sink.Lines(new[] { p1, a }, false, this);
            sink.Lines(new[] { p2, b }, false, this);
            sink.Lines(new[] { a, b }, false, this);
            double dir = t2 >= t1 ? 1 : -1;
            Arrow(sink, a, dir * ux, dir * uy, arrow);
            Arrow(sink, b, -dir * ux, -dir * uy, arrow);
            // The text sits centred above the middle of the line, turned to read left to right.
            double angle = Math.Atan2(uy, ux);
            if (angle > Math.PI / 2 + 1e-9 || angle <= -Math.PI / 2 + 1e-9) angle += Math.PI;
            var text = new vdText
            {
                TextString = Measurement.ToString("F" + Math.Max(0, precision), CultureInfo.CurrentCulture),
                Height = th,
                Rotation = angle,
                HorJustify = VdConstHorJust.VdTextHorCenter,
                PenColor = PenColor,
                InsertionPoint = new gPoint((a.x + b.x) / 2 - Math.Sin(angle) * th * 0.4, (a.y + b.y) / 2 + Math.Cos(angle) * th * 0.4, a.z),
            };
            text.SetUnRegisterDocument(Document);
            text.Draw(sink);
        }

        // A filled head whose tip is at p, pointing against (ux, uy).
        void Arrow(vdDrawSink sink, gPoint p, double ux, double uy, double size)
        {
            var bx = p.x + ux * size; var by = p.y + uy * size; var w = size / 6;
            var head = new[] { p, new gPoint(bx - uy * w, by + ux * w, p.z), new gPoint(bx + uy * w, by - ux * w, p.z) };
            var fill = new vdHatchProperties { FillMode = VdConstFill.vdFillModeSolid };
            fill.FillColor.SystemColor = PenColor.SystemColor;
            sink.Fill(head, fill, this);
        }

        public override void Transformby(Matrix m)
        {
            DefPoint1 = m.Transform(DefPoint1);
            DefPoint2 = m.Transform(DefPoint2);
            LinePosition = m.Transform(LinePosition);
            Rotation += m.AngleOfX;
        }
    }

    /// <summary>Places a block's entities at InsertionPoint.</summary>
    public class vdInsert : vdFigure
    {
        public vdBlock Block { get; set; }
        public gPoint InsertionPoint { get; set; } = new gPoint();
        public double Rotation { get; set; }
        public double Xscale { get; set; } = 1;

        internal override void Draw(vdDrawSink sink)
        {
            if (Block == null) return;
            var m = new Matrix();
            m.TranslateMatrix(-1 * Block.Origin);
            // This stub scales all three axes by Xscale alone, whereas VectorDraw's vdInsert
            // scales each axis by its own Xscale, Yscale and Zscale.
            m.ScaleMatrix(Xscale, Xscale, Xscale);
            m.RotateZMatrix(Rotation);
            m.TranslateMatrix(InsertionPoint);
            sink.PushModel(m);
            foreach (vdFigure f in Block.Entities) if (f.Visible) f.Draw(sink);
            sink.PopModel();
        }

        public override void Transformby(Matrix m)
        {
            Xscale *= m.ScaleOfX;
            Rotation += m.AngleOfX;
            InsertionPoint = m.Transform(InsertionPoint);
        }
    }
}
