// A small stand-in for the VectorDraw library, written for this project: the drawing control
// (paints the active layout, wheel zoom, middle-button pan) and its commands (zoom, pan, views,
// clipboard).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using VectorDraw.Geometry;
using VectorDraw.Professional.vdObjects;
using VectorDraw.Professional.vdPrimaries;
using VectorDraw.Render;

namespace VectorDraw.Professional.Control
{
    /// <summary>
    /// Paints the document's active layout and turns mouse input into view changes, saving the old
    /// view with PushView before each wheel step or drag. The Command field holds a pending mouse
    /// command, which vdCommandAction sets for zoom window, pan and rotate. A middle drag, or a
    /// left drag while a command is pending, acts on it: rotate turns the view, zoom window draws a
    /// rectangle and zooms to it on release, and anything else pans. Command goes back to None when
    /// the drag ends or Escape is pressed.
    /// </summary>
    public class VectorDrawBaseControl : UserControl
    {
        internal enum Mode { None, Pan, ZoomWindow, Rotate }

        internal Mode Command;
        internal Point LastMouse;
        Point? dragStart;
        ViewState dragView;
        double yaw, pitch;

        public VectorDrawBaseControl()
        {
            DoubleBuffered = true;
            BackColor = Color.White;
            ActiveDocument = new vdDocument { Control = this };
        }

        public vdDocument ActiveDocument { get; }

        public void Redraw() { Invalidate(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            ActiveDocument.Draw(e.Graphics, ClientSize);
            if (Command == Mode.ZoomWindow && dragStart.HasValue)
                using (var pen = new Pen(Color.Gray) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dash })
                    e.Graphics.DrawRectangle(pen, Rectangle.FromLTRB(Math.Min(dragStart.Value.X, LastMouse.X), Math.Min(dragStart.Value.Y, LastMouse.Y),
                        Math.Max(dragStart.Value.X, LastMouse.X), Math.Max(dragStart.Value.Y, LastMouse.Y)));
            base.OnPaint(e);
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Invalidate(); }

        void SetView(gPoint center, double size)
        {
            var layout = ActiveDocument.ActiveLayOut;
            layout.ViewCenter = center;
            layout.ViewSize = size;
            layout.ViewSet = true;
            Invalidate();
        }

        /// <summary>The wheel zooms about the point under the cursor.</summary>
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            var v = ActiveDocument.ViewOf(ActiveDocument.ActiveLayOut);
            ActiveDocument.PushView(ActiveDocument.ActiveLayOut);
            double k = e.Delta > 0 ? 1 / 1.25 : 1.25;
            double px = v.Center.x + (e.X - v.W / 2.0) * v.PixelSize, py = v.Center.y - (e.Y - v.H / 2.0) * v.PixelSize;
            SetView(new gPoint(px + (v.Center.x - px) * k, py + (v.Center.y - py) * k, v.Center.z), v.Size * k);
            base.OnMouseWheel(e);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Middle || (e.Button == MouseButtons.Left && Command != Mode.None))
            {
                dragStart = e.Location;
                dragView = ActiveDocument.ViewOf(ActiveDocument.ActiveLayOut);
                ActiveDocument.PushView(ActiveDocument.ActiveLayOut);
            }
            base.OnMouseDown(e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            LastMouse = e.Location;
            if (dragStart.HasValue)
            {
                double dx = e.X - dragStart.Value.X, dy = e.Y - dragStart.Value.Y, pix = dragView.PixelSize;
                if (Command == Mode.Rotate)
                {
                    var layout = ActiveDocument.ActiveLayOut;
                    var m = new Matrix();
                    m.RotateZMatrix((yaw + dx / 2) * Math.PI / 180);
                    m.RotateXMatrix((pitch + dy / 2) * Math.PI / 180);
                    layout.ViewMatrix = m;
                    layout.ViewSet = false;
                }
                else if (Command != Mode.ZoomWindow)
                    SetView(new gPoint(dragView.Center.x - dx * pix, dragView.Center.y + dy * pix, dragView.Center.z), dragView.Size);
                Invalidate();
            }
            base.OnMouseMove(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            if (dragStart.HasValue)
            {
                var start = dragStart.Value;
                dragStart = null;
                if (Command == Mode.ZoomWindow && Math.Abs(e.X - start.X) > 2 && Math.Abs(e.Y - start.Y) > 2)
                {
                    double pix = dragView.PixelSize;
                    double x1 = dragView.Center.x + (start.X - dragView.W / 2.0) * pix, x2 = dragView.Center.x + (e.X - dragView.W / 2.0) * pix;
                    double y1 = dragView.Center.y - (start.Y - dragView.H / 2.0) * pix, y2 = dragView.Center.y - (e.Y - dragView.H / 2.0) * pix;
                    var aspect = (double)dragView.W / Math.Max(1, dragView.H);
                    SetView(new gPoint((x1 + x2) / 2, (y1 + y2) / 2), Math.Max(Math.Abs(y2 - y1), Math.Abs(x2 - x1) / aspect));
                }
                if (Command == Mode.Rotate) { yaw += (e.X - start.X) / 2.0; pitch += (e.Y - start.Y) / 2.0; }
                Command = Mode.None;
                Invalidate();
            }
            base.OnMouseUp(e);
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData == Keys.Escape && Command != Mode.None) { Command = Mode.None; dragStart = null; Invalidate(); return true; }
            return base.ProcessCmdKey(ref msg, keyData);
        }
    }
}

namespace VectorDraw.Professional.ActionUtilities
{
    using VectorDraw.Professional.Control;

    /// <summary>The document's commands: zoom, pan, 3D views, clipboard.</summary>
    public class vdCommandAction
    {
        static readonly List<vdFigure> clip = new List<vdFigure>();
        readonly vdDocument document;

        internal vdCommandAction(vdDocument document) { this.document = document; }

        VectorDrawBaseControl Control { get { return document.Control; } }
        vdLayout Layout { get { return document.ActiveLayOut; } }

        /// <summary>"E"/"A" extents, "S" scale by a, "W" window a-b (or drawn with the mouse), "P" previous.</summary>
        public void Zoom(string command, object a, object b)
        {
            string c = (command ?? "").Trim().ToLowerInvariant();
            if (c.StartsWith("e") || c.StartsWith("a")) Layout.ZoomExtents();
            else if (c.StartsWith("s") && a != null)
            {
                var v = document.ViewOf(Layout);
                document.PushView(Layout);
                Layout.ViewCenter = v.Center;
                Layout.ViewSize = v.Size / Convert.ToDouble(a);
                Layout.ViewSet = true;
            }
            else if (c.StartsWith("w"))
            {
                if (a is gPoint && b is gPoint) Layout.ZoomWindow((gPoint)a, (gPoint)b);
                else if (Control != null) Control.Command = VectorDrawBaseControl.Mode.ZoomWindow;
            }
            else if (c.StartsWith("p")) document.PreviousView();
            document.Redraw(false);
        }

        /// <summary>The next drag of the left button moves the view.</summary>
        public void Pan() { if (Control != null) Control.Command = VectorDrawBaseControl.Mode.Pan; }

        public void Cancel() { if (Control != null) Control.Command = VectorDrawBaseControl.Mode.None; }

        /// <summary>1 while a mouse command waits for its drag.</summary>
        public int OpenLoops { get { return Control != null && Control.Command != VectorDrawBaseControl.Mode.None ? 1 : 0; } }

        /// <summary>Copies the layout's entities (for CmdClipPaste) and its picture to the clipboard.</summary>
        public bool CmdClipCopy(string what, int flags)
        {
            clip.Clear();
            foreach (vdFigure f in Layout.Entities) clip.Add(f.Copy());
            var size = document.ClientSize;
            Clipboard.SetImage(document.ToBitmap(Layout, size.Width, size.Height, false));
            return true;
        }

        /// <summary>Adds copies of the copied entities, moved by the insertion point.</summary>
        public bool CmdClipPaste(gPoint insertion)
        {
            var m = new Matrix();
            m.TranslateMatrix(insertion);
            foreach (var f in clip)
            {
                var copy = f.Copy();
                copy.Transformby(m);
                copy.SetUnRegisterDocument(document);
                Layout.Entities.AddItem(copy);
            }
            document.Redraw(false);
            return clip.Count > 0;
        }

        /// <summary>
        /// A view by name (VTOP, VBOTTOM, VFRONT, VBACK, VLEFT, VRIGHT, VINE, VINW, VISE, VISW, VWORLD,
        /// VROT to turn it with the mouse) or a shading mode (SHADE, SHADEON, HIDE, WIRE, WIRE2D,
        /// RENDER), which the stand-in keeps but draws as wireframe.
        /// </summary>
        public void View3D(string name)
        {
            string n = (name ?? "").Trim().ToUpperInvariant();
            const double iso = -54.7356;
            switch (n)
            {
                case "VTOP": case "VWORLD": SetView(0, 0); break;
                case "VBOTTOM": SetView(0, 180); break;
                case "VFRONT": SetView(0, -90); break;
                case "VBACK": SetView(180, -90); break;
                case "VLEFT": SetView(90, -90); break;
                case "VRIGHT": SetView(-90, -90); break;
                case "VISE": SetView(-45, iso); break;
                case "VISW": SetView(45, iso); break;
                case "VINE": SetView(-135, iso); break;
                case "VINW": SetView(135, iso); break;
                case "VROT": if (Control != null) Control.Command = VectorDrawBaseControl.Mode.Rotate; break;
                default: document.RenderMode = n; break;
            }
            document.Redraw(false);
        }

        // Turns about Z by yaw, then tilts about the screen's X axis by pitch (degrees), and shows the extents.
        void SetView(double yaw, double pitch)
        {
            var m = new Matrix();
            m.RotateZMatrix(yaw * Math.PI / 180);
            m.RotateXMatrix(pitch * Math.PI / 180);
            Layout.ViewMatrix = m;
            Layout.ViewSet = false;
        }

        public static void View3D_Vrot(vdDocument document) { document.CommandAction.View3D("VROT"); }
        public static void View3D_Render(vdDocument document) { document.CommandAction.View3D("RENDER"); }
        public static void View3D_Shade(vdDocument document) { document.CommandAction.View3D("SHADE"); }
        public static void View3D_ShadeOn(vdDocument document) { document.CommandAction.View3D("SHADEON"); }
        public static void View3D_Hide(vdDocument document) { document.CommandAction.View3D("HIDE"); }
        public static void View3D_Wire(vdDocument document) { document.CommandAction.View3D("WIRE"); }
        public static void View3D_Wire2d(vdDocument document) { document.CommandAction.View3D("WIRE2D"); }
        public static void View3D_VWorld(vdDocument document) { document.CommandAction.View3D("VWORLD"); }
        public static void View3D_VBack(vdDocument document) { document.CommandAction.View3D("VBACK"); }
        public static void View3D_VTop(vdDocument document) { document.CommandAction.View3D("VTOP"); }
        public static void View3D_VBottom(vdDocument document) { document.CommandAction.View3D("VBOTTOM"); }
        public static void View3D_VFront(vdDocument document) { document.CommandAction.View3D("VFRONT"); }
        public static void View3D_VLeft(vdDocument document) { document.CommandAction.View3D("VLEFT"); }
        public static void View3D_VRight(vdDocument document) { document.CommandAction.View3D("VRIGHT"); }
        public static void View3D_VINE(vdDocument document) { document.CommandAction.View3D("VINE"); }
        public static void View3D_VINW(vdDocument document) { document.CommandAction.View3D("VINW"); }
        public static void View3D_VISE(vdDocument document) { document.CommandAction.View3D("VISE"); }
        public static void View3D_VISW(vdDocument document) { document.CommandAction.View3D("VISW"); }
    }
}
