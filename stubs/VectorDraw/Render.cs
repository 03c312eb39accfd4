// A small stand-in for the VectorDraw library, written for this project: the view (centre,
// size, 3D turn) and the sinks that draw entities with GDI+ or measure their boxes.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using VectorDraw.Geometry;
using VectorDraw.Professional.Constants;
using VectorDraw.Professional.vdObjects;
using VectorDraw.Professional.vdPrimaries;
using Matrix = VectorDraw.Geometry.Matrix;

namespace VectorDraw.Render
{
    /// <summary>The document's renderer: its pixel size in drawing units.</summary>
    public class vdRender
    {
        public enum GridDrawingStyle
        {
            Points = 0,
            Lines = 1,
        }

        readonly vdDocument document;
        internal vdRender(vdDocument document) { this.document = document; }

        /// <summary>How many drawing units one pixel of the control covers at the current view.</summary>
        public double PixelSize { get { return document.ViewOf(document.ActiveLayOut).PixelSize; } }
    }

    /// <summary>A view onto a w x h pixel area: Center and Size (height) in view coordinates.</summary>
    internal class ViewState
    {
        public Matrix View = new Matrix();
        public gPoint Center = new gPoint();
        public double Size = 10;
        public int W = 400, H = 300;
        /// <summary>Where the area's top-left corner is on the surface, in pixels.</summary>
        public int Left, Top;

        public double PixelSize { get { return Size / Math.Max(1, H); } }

        /// <summary>Drawing coordinates to pixels (y down).</summary>
        public Matrix ScreenMatrix
        {
            get
            {
                var m = new Matrix();
                m.Multiply(View);
                m.TranslateMatrix(-Center.x, -Center.y, -Center.z);
                m.ScaleMatrix(1 / PixelSize, -1 / PixelSize, 1 / PixelSize);
                m.TranslateMatrix(Left + W / 2.0, Top + H / 2.0, 0);
                return m;
            }
        }

        public gPoint ToDrawing(double px, double py)
        {
            // Back from pixels to view coordinates, then through the transposed (inverse) turn.
            double vx = Center.x + (px - W / 2.0) * PixelSize, vy = Center.y - (py - H / 2.0) * PixelSize;
            return new gPoint(View[0, 0] * vx + View[1, 0] * vy, View[0, 1] * vx + View[1, 1] * vy, View[0, 2] * vx + View[1, 2] * vy);
        }

        /// <summary>A view of box (in view coordinates) with a 5% margin.</summary>
        public static ViewState Fit(Box box, Matrix view, int w, int h)
        {
            var v = new ViewState { View = view, W = w, H = h };
            if (box.IsEmpty) return v;
            v.Center = box.MidPoint;
            double size = Math.Max(box.Height, box.Width * h / Math.Max(1, w)) * 1.05;
            v.Size = size > 0 ? size : 1;
            return v;
        }
    }

    internal static class TextMetrics
    {
        /// <summary>The font em size for a text height (the height of capitals).</summary>
        public const double EmFactor = 1.4;
        static readonly Graphics measure = Graphics.FromImage(new Bitmap(1, 1));

        public static double Width(string text, string font, double height)
        {
            if (string.IsNullOrEmpty(text)) return 0;
            using (var f = new Font(font, 100, FontStyle.Regular, GraphicsUnit.Pixel))
                lock (measure)
                    return measure.MeasureString(text, f, PointF.Empty, StringFormat.GenericTypographic).Width / 100 * EmFactor * height;
        }
    }

    /// <summary>Receives an entity's primitives in drawing coordinates, through the block placements.</summary>
    internal abstract class vdDrawSink
    {
        readonly Stack<Matrix> models = new Stack<Matrix>();
        Matrix model;

        public void PushModel(Matrix m)
        {
            models.Push(model);
            var combined = new Matrix();
            combined.Multiply(m);
            if (model != null) combined.Multiply(model);
            model = combined;
        }

        public void PopModel() { model = models.Pop(); }

        gPoint P(gPoint p) { return model == null ? p : model.Transform(p); }

        List<gPoint> P(IList<gPoint> points)
        {
            var list = new List<gPoint>(points.Count);
            foreach (var p in points) list.Add(P(p));
            return list;
        }

        public void Lines(IList<gPoint> points, bool closed, vdFigure f) { if (points.Count > 1) DoLines(P(points), closed, f); }
        public void Fill(IList<gPoint> points, vdHatchProperties h, vdFigure f) { if (h.FillMode != VdConstFill.vdFillModeNone) DoFill(P(points), h, f); }
        public void Image(Bitmap bitmap, gPoint ll, gPoint lr, gPoint ul) { DoImage(bitmap, P(ll), P(lr), P(ul)); }

        public void Text(string text, gPoint baseline, double height, double rotation, string font, vdFigure f)
        {
            if (model != null) { height *= model.ScaleOfX; rotation += model.AngleOfX; }
            DoText(text, P(baseline), height, rotation, font, f);
        }

        protected abstract void DoLines(List<gPoint> points, bool closed, vdFigure f);
        protected abstract void DoFill(List<gPoint> points, vdHatchProperties h, vdFigure f);
        protected abstract void DoImage(Bitmap bitmap, gPoint ll, gPoint lr, gPoint ul);
        protected abstract void DoText(string text, gPoint baseline, double height, double rotation, string font, vdFigure f);
    }

    /// <summary>Gathers the box of what is drawn, optionally through a matrix (a view or pixels).</summary>
    internal class BoxSink : vdDrawSink
    {
        readonly Matrix through;
        public readonly Box Box = new Box();

        public BoxSink(Matrix through = null) { this.through = through; }

        void Add(gPoint p) { Box.AddPoint(through == null ? p : through.Transform(p)); }

        protected override void DoLines(List<gPoint> points, bool closed, vdFigure f) { points.ForEach(Add); }
        protected override void DoFill(List<gPoint> points, vdHatchProperties h, vdFigure f) { points.ForEach(Add); }
        protected override void DoImage(Bitmap bitmap, gPoint ll, gPoint lr, gPoint ul) { Add(ll); Add(lr); Add(ul); Add(lr + ul - ll); }

        protected override void DoText(string text, gPoint p, double height, double rotation, string font, vdFigure f)
        {
            double w = TextMetrics.Width(text, font, height), c = Math.Cos(rotation), s = Math.Sin(rotation);
            Add(p);
            Add(new gPoint(p.x + w * c, p.y + w * s, p.z));
            Add(new gPoint(p.x + w * c - height * s, p.y + w * s + height * c, p.z));
            Add(new gPoint(p.x - height * s, p.y + height * c, p.z));
        }
    }

    /// <summary>Draws on a GDI+ surface through a view.</summary>
    internal class GdiSink : vdDrawSink
    {
        readonly Graphics g;
        readonly ViewState view;
        readonly Matrix screen;

        public GdiSink(Graphics g, ViewState view)
        {
            this.g = g;
            this.view = view;
            screen = view.ScreenMatrix;
            g.SmoothingMode = SmoothingMode.AntiAlias;
        }

        PointF S(gPoint p)
        {
            var q = screen.Transform(p);
            return new PointF((float)Math.Max(-1e6, Math.Min(1e6, q.x)), (float)Math.Max(-1e6, Math.Min(1e6, q.y)));
        }

        PointF[] S(List<gPoint> points) { return points.ConvertAll(S).ToArray(); }

        static Color Opaque(Color c) { return Color.FromArgb(255, c); }

        protected override void DoLines(List<gPoint> points, bool closed, vdFigure f)
        {
            float width = (int)f.LineWeight > 0 ? Math.Max(1f, (int)f.LineWeight * 96f / 2540f) : 1f;
            using (var pen = new Pen(Opaque(f.PenColor.SystemColor), width))
            {
                string type = f.LineType?.Name.ToUpperInvariant() ?? "";
                // In this stub, a line type counts only by whether its name contains DASHDOT, DASH
                // or DOT, and any other name draws solid. VectorDraw draws a line type from its
                // own segment definition.
                if (type.Contains("DASHDOT")) pen.DashStyle = DashStyle.DashDot;
                else if (type.Contains("DASH")) pen.DashStyle = DashStyle.Dash;
                else if (type.Contains("DOT")) pen.DashStyle = DashStyle.Dot;
                var pts = S(points);
                if (closed && pts.Length > 2) g.DrawPolygon(pen, pts); else g.DrawLines(pen, pts);
            }
        }

        protected override void DoFill(List<gPoint> points, vdHatchProperties h, vdFigure f)
        {
            var pts = S(points);
            Brush brush = null;
            var image = h.HatchImage?.Image.Bitmap;
            if (h.FillMode == VdConstFill.vdFillModeImage && image != null)
            {
                var texture = new TextureBrush(image);
                float k = (float)(h.HatchScale > 0 ? h.HatchScale / view.PixelSize : 1);
                texture.ScaleTransform(k, k);
                brush = texture;
            }
            else if (h.FillMode == VdConstFill.vdFillModePattern)
            {
                var back = h.FillBkColor.IsSet ? h.FillBkColor.FillColor : Color.Transparent;
                // Any hatch pattern is drawn here as one fixed diagonal GDI+ hatch, whatever the
                // pattern defines, while VectorDraw draws the lines of the pattern itself.
                if (h.HatchPattern != null) brush = new HatchBrush(HatchStyle.WideDownwardDiagonal, h.FillColor.FillColor, back);
                else if (h.FillBkColor.IsSet) brush = new SolidBrush(back);
            }
            else if (h.FillMode != VdConstFill.vdFillModeImage)
                brush = new SolidBrush(h.FillColor.FillColor);
            if (brush == null) return;
            using (brush) g.FillPolygon(brush, pts);
        }

        protected override void DoImage(Bitmap bitmap, gPoint ll, gPoint lr, gPoint ul)
        {
            PointF a = S(ll), b = S(lr), c = S(ul);
            g.DrawImage(bitmap, new[] { c, new PointF(c.X + b.X - a.X, c.Y + b.Y - a.Y), a });
        }

        protected override void DoText(string text, gPoint baseline, double height, double rotation, string font, vdFigure f)
        {
            double px = height / view.PixelSize;
            if (string.IsNullOrEmpty(text) || px < 1 || px > 5000) return;
            var p = S(baseline);
            float em = (float)(px * TextMetrics.EmFactor);
            using (var fnt = new Font(font, em, FontStyle.Regular, GraphicsUnit.Pixel))
            using (var brush = new SolidBrush(Opaque(f.PenColor.SystemColor)))
            {
                var family = fnt.FontFamily;
                float ascent = em * family.GetCellAscent(fnt.Style) / family.GetEmHeight(fnt.Style);
                var state = g.Save();
                g.TranslateTransform(p.X, p.Y);
                g.RotateTransform((float)(-rotation * 180 / Math.PI));
                g.DrawString(text, fnt, brush, 0, -ascent, StringFormat.GenericTypographic);
                g.Restore(state);
            }
        }
    }
}
