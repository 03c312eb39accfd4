// A small stand-in for the ComponentOne 3D chart library, written for this project from its callers:
// the forms only place the control and take its picture, so it draws an empty 3D axis box.
using System.Drawing;

namespace C1.Win.C1Chart3D
{
    public class C1Chart3D : C1.Win.C1ChartBase.baseChart
    {
        protected override void Render(Graphics g, Rectangle r)
        {
            int w = r.Width / 2, h = r.Height / 2, d = System.Math.Min(w, h) / 3;
            var o = new Point(r.X + r.Width / 4, r.Y + r.Height * 3 / 4);
            using (var p = new Pen(ForeColor.IsEmpty ? Color.Gray : ForeColor))
            {
                g.DrawLine(p, o.X, o.Y, o.X + w, o.Y);
                g.DrawLine(p, o.X, o.Y, o.X, o.Y - h);
                g.DrawLine(p, o.X, o.Y, o.X + d, o.Y - d);
                g.DrawRectangle(p, o.X + d, o.Y - d - h, w, h);
            }
        }
    }
}
