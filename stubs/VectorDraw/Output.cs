// A small stand-in for the VectorDraw library, written for this project: writes a layout to a
// file by its extension: a picture, a PDF page (through PDFsharp), DXF, or else a plain XML list
// of the drawn primitives.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Text;
using System.Xml;
using PdfSharp.Drawing;
using PdfSharp.Pdf;
using VectorDraw.Geometry;
using VectorDraw.Professional.vdObjects;
using VectorDraw.Professional.vdPrimaries;

namespace VectorDraw.Render
{
    internal static class DrawingFile
    {
        /// <summary>
        /// In this stub, .emf and .wmf names get PNG picture data, while VectorDraw writes those
        /// extensions as vector metafiles.
        /// </summary>
        static readonly Dictionary<string, ImageFormat> pictures = new Dictionary<string, ImageFormat>
        {
            { ".bmp", ImageFormat.Bmp }, { ".jpg", ImageFormat.Jpeg }, { ".jpeg", ImageFormat.Jpeg }, { ".png", ImageFormat.Png },
            { ".gif", ImageFormat.Gif }, { ".tif", ImageFormat.Tiff }, { ".tiff", ImageFormat.Tiff }, { ".emf", ImageFormat.Png }, { ".wmf", ImageFormat.Png },
        };

        static string Ext(string name) { return Path.GetExtension(name).ToLowerInvariant(); }

        /// <summary>True for the names that printing writes as files (.pdf and pictures).</summary>
        public static bool IsFileFormat(string name) { return Ext(name) == ".pdf" || pictures.ContainsKey(Ext(name)); }

        /// <summary>Writes the window (the extents when Nothing) of the layout.</summary>
        public static void Write(vdDocument document, vdLayout layout, string name, Box window = null, bool landscape = true)
        {
            string ext = Ext(name);
            ImageFormat format;
            if (pictures.TryGetValue(ext, out format))
                using (var bitmap = Picture(document, layout, window, 1600, 1200)) bitmap.Save(name, format);
            else if (ext == ".pdf") WritePdf(document, layout, window, name, landscape);
            else if (ext == ".dxf") using (var sink = new DxfSink(name)) Emit(layout, sink);
            else using (var sink = new XmlSink(name, layout.Name)) Emit(layout, sink);
        }

        static void Emit(vdLayout layout, vdDrawSink sink)
        {
            foreach (vdFigure f in layout.Entities)
                if (f.Visible) f.Draw(sink);
        }

        static Bitmap Picture(vdDocument document, vdLayout layout, Box window, int w, int h)
        {
            var bitmap = new Bitmap(w, h);
            using (var g = Graphics.FromImage(bitmap))
            {
                g.Clear(layout.BkColorEx);
                var box = window ?? layout.Extents(layout.ViewMatrix);
                document.DrawLayout(g, layout, ViewState.Fit(box, window == null ? layout.ViewMatrix : new Matrix(), w, h));
            }
            return bitmap;
        }

        // One A4 page with the drawing fitted inside 10 mm margins.
        static void WritePdf(vdDocument document, vdLayout layout, Box window, string name, bool landscape)
        {
            using (var pdf = new PdfDocument())
            {
                var page = pdf.AddPage();
                page.Width = XUnit.FromMillimeter(landscape ? 297 : 210);
                page.Height = XUnit.FromMillimeter(landscape ? 210 : 297);
                double margin = XUnit.FromMillimeter(10).Point, w = page.Width.Point - 2 * margin, h = page.Height.Point - 2 * margin;
                using (var bitmap = Picture(document, layout, window, (int)(w * 3), (int)(h * 3)))
                using (var stream = new MemoryStream())
                {
                    bitmap.Save(stream, ImageFormat.Png);
                    stream.Position = 0;
                    using (var image = XImage.FromStream(stream))
                    using (var gfx = XGraphics.FromPdfPage(page))
                        gfx.DrawImage(image, margin, margin, w, h);
                }
                pdf.Save(name);
            }
        }

        static string N(double v) { return v.ToString("0.######", CultureInfo.InvariantCulture); }

        /// <summary>DXF entities: LINE, POLYLINE with its vertices, TEXT; colours as true colours.</summary>
        class DxfSink : vdDrawSink, IDisposable
        {
            readonly StreamWriter w;

            public DxfSink(string name)
            {
                w = new StreamWriter(name, false, Encoding.ASCII);
                Pair(0, "SECTION"); Pair(2, "ENTITIES");
            }

            void Pair(int code, string value) { w.WriteLine(code.ToString()); w.WriteLine(value); }
            void Point(int code, gPoint p) { Pair(code, N(p.x)); Pair(code + 10, N(p.y)); Pair(code + 20, N(p.z)); }

            void Head(string type, vdFigure f)
            {
                Pair(0, type);
                // This stub puts every entity on layer "0", while VectorDraw's DXF export writes
                // each entity with its own layer.
                Pair(8, "0");
                var c = f.PenColor.SystemColor;
                Pair(420, ((c.R << 16) | (c.G << 8) | c.B).ToString());
            }

            protected override void DoLines(List<gPoint> points, bool closed, vdFigure f)
            {
                if (points.Count == 2 && !closed)
                {
                    Head("LINE", f); Point(10, points[0]); Point(11, points[1]);
                    return;
                }
                Head("POLYLINE", f); Pair(66, "1"); Pair(70, closed ? "1" : "0");
                foreach (var p in points) { Pair(0, "VERTEX"); Pair(8, "0"); Point(10, p); }
                Pair(0, "SEQEND");
            }

            /// <summary>
            /// In this stub, fills and images leave nothing in the DXF file, while VectorDraw's DXF
            /// export writes hatches and images as entities.
            /// </summary>
            protected override void DoFill(List<gPoint> points, vdHatchProperties h, vdFigure f) { }
            protected override void DoImage(Bitmap bitmap, gPoint ll, gPoint lr, gPoint ul) { }

            protected override void DoText(string text, gPoint baseline, double height, double rotation, string font, vdFigure f)
            {
                Head("TEXT", f); Point(10, baseline); Pair(40, N(height)); Pair(1, text); Pair(50, N(rotation * 180 / Math.PI));
            }

            public void Dispose()
            {
                Pair(0, "ENDSEC"); Pair(0, "EOF");
                w.Dispose();
            }
        }

        /// <summary>An XML list of the drawn lines, fills, texts and images.</summary>
        class XmlSink : vdDrawSink, IDisposable
        {
            readonly XmlWriter w;

            public XmlSink(string name, string layout)
            {
                w = XmlWriter.Create(name, new XmlWriterSettings { Indent = true });
                w.WriteStartElement("drawing");
                w.WriteAttributeString("layout", layout);
            }

            void Points(string element, List<gPoint> points, Color color, params string[] attributes)
            {
                w.WriteStartElement(element);
                w.WriteAttributeString("color", ColorTranslator.ToHtml(Color.FromArgb(255, color)));
                for (int i = 0; i + 1 < attributes.Length; i += 2) w.WriteAttributeString(attributes[i], attributes[i + 1]);
                foreach (var p in points)
                {
                    w.WriteStartElement("p");
                    w.WriteAttributeString("x", N(p.x)); w.WriteAttributeString("y", N(p.y)); w.WriteAttributeString("z", N(p.z));
                    w.WriteEndElement();
                }
                w.WriteEndElement();
            }

            protected override void DoLines(List<gPoint> points, bool closed, vdFigure f) { Points("lines", points, f.PenColor.SystemColor, "closed", closed ? "1" : "0"); }
            protected override void DoFill(List<gPoint> points, vdHatchProperties h, vdFigure f) { Points("fill", points, h.FillColor.SystemColor, "mode", ((int)h.FillMode).ToString()); }
            protected override void DoImage(Bitmap bitmap, gPoint ll, gPoint lr, gPoint ul) { Points("image", new List<gPoint> { ll, lr, ul }, Color.Black); }

            protected override void DoText(string text, gPoint baseline, double height, double rotation, string font, vdFigure f)
            {
                Points("text", new List<gPoint> { baseline }, f.PenColor.SystemColor, "height", N(height), "rotation", N(rotation), "font", font, "string", text);
            }

            public void Dispose()
            {
                w.WriteEndElement();
                w.Dispose();
            }
        }
    }
}
