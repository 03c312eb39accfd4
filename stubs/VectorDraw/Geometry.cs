// A small stand-in for the VectorDraw library, written for this project: the geometry types
// (points, vectors, boxes, 4x4 matrices) that the drawing code builds and asks about.
using System;
using System.Collections.Generic;

namespace VectorDraw.Geometry
{
    /// <summary>A point in drawing units; the indexer reads 0 = x, 1 = y, 2 = z.</summary>
    public class gPoint : IDisposable
    {
        public double x, y, z;

        public gPoint() { }
        public gPoint(double x, double y) { this.x = x; this.y = y; }
        public gPoint(double x, double y, double z) { this.x = x; this.y = y; this.z = z; }

        public double this[int index]
        {
            get { return index == 0 ? x : index == 1 ? y : z; }
            set { if (index == 0) x = value; else if (index == 1) y = value; else z = value; }
        }

        /// <summary>The point at distance dist from p in the direction angle (radians, XY plane).</summary>
        public static gPoint Polar(gPoint p, double angle, double dist)
        {
            return new gPoint(p.x + dist * Math.Cos(angle), p.y + dist * Math.Sin(angle), p.z);
        }

        public double Distance2D(gPoint p) { return Math.Sqrt((p.x - x) * (p.x - x) + (p.y - y) * (p.y - y)); }

        public static gPoint operator +(gPoint a, gPoint b) { return new gPoint(a.x + b.x, a.y + b.y, a.z + b.z); }
        public static gPoint operator -(gPoint a, gPoint b) { return new gPoint(a.x - b.x, a.y - b.y, a.z - b.z); }
        public static gPoint operator -(gPoint a) { return new gPoint(-a.x, -a.y, -a.z); }
        public static gPoint operator *(double k, gPoint a) { return new gPoint(k * a.x, k * a.y, k * a.z); }
        public static gPoint operator *(gPoint a, double k) { return new gPoint(k * a.x, k * a.y, k * a.z); }

        public void Dispose() { }
        public override string ToString() { return x + "," + y + "," + z; }
    }

    /// <summary>A direction in drawing units.</summary>
    public class Vector : gPoint
    {
        public Vector() { }
        public Vector(double x, double y, double z) : base(x, y, z) { }
    }

    /// <summary>A list of points, such as the vertices of a polyline.</summary>
    public class gPoints : List<gPoint>
    {
    }

    /// <summary>An axis-aligned box; empty until a point is added.</summary>
    public class Box : IDisposable
    {
        public gPoint Min = new gPoint(double.MaxValue, double.MaxValue, double.MaxValue);
        public gPoint Max = new gPoint(double.MinValue, double.MinValue, double.MinValue);

        public Box() { }
        public Box(gPoint p1, gPoint p2) { AddPoint(p1); AddPoint(p2); }

        public bool IsEmpty { get { return Min.x > Max.x; } }
        public double Left { get { return Min.x; } }
        public double Right { get { return Max.x; } }
        public double Bottom { get { return Min.y; } }
        public double Top { get { return Max.y; } }
        public double Width { get { return IsEmpty ? 0 : Max.x - Min.x; } }
        public double Height { get { return IsEmpty ? 0 : Max.y - Min.y; } }
        public gPoint MidPoint { get { return new gPoint((Min.x + Max.x) / 2, (Min.y + Max.y) / 2, (Min.z + Max.z) / 2); } }

        public void AddPoint(gPoint p)
        {
            Min = new gPoint(Math.Min(Min.x, p.x), Math.Min(Min.y, p.y), Math.Min(Min.z, p.z));
            Max = new gPoint(Math.Max(Max.x, p.x), Math.Max(Max.y, p.y), Math.Max(Max.z, p.z));
        }

        /// <summary>Grows the box by w on every side.</summary>
        public void AddWidth(double w)
        {
            if (IsEmpty) return;
            Min = new gPoint(Min.x - w, Min.y - w, Min.z - w);
            Max = new gPoint(Max.x + w, Max.y + w, Max.z + w);
        }

        /// <summary>The box that holds the eight transformed corners.</summary>
        public void TransformBy(Matrix m)
        {
            if (IsEmpty) return;
            gPoint a = Min, b = Max;
            Min = new gPoint(double.MaxValue, double.MaxValue, double.MaxValue);
            Max = new gPoint(double.MinValue, double.MinValue, double.MinValue);
            for (int i = 0; i < 8; i++)
                AddPoint(m.Transform(new gPoint((i & 1) == 0 ? a.x : b.x, (i & 2) == 0 ? a.y : b.y, (i & 4) == 0 ? a.z : b.z)));
        }

        public void Dispose() { }
    }

    /// <summary>A 4x4 transformation matrix acting on column points: p' = M p.</summary>
    public class Matrix
    {
        readonly double[,] a = new double[4, 4];

        public Matrix() { IdentityMatrix(); }

        public double this[int row, int col] { get { return a[row, col]; } set { a[row, col] = value; } }

        public void IdentityMatrix()
        {
            for (int i = 0; i < 4; i++)
                for (int j = 0; j < 4; j++)
                    a[i, j] = i == j ? 1 : 0;
        }

        /// <summary>Applies m after this matrix: this = m * this.</summary>
        public void Multiply(Matrix m)
        {
            var r = new double[4, 4];
            for (int i = 0; i < 4; i++)
                for (int j = 0; j < 4; j++)
                    for (int k = 0; k < 4; k++)
                        r[i, j] += m.a[i, k] * a[k, j];
            Array.Copy(r, a, 16);
        }

        public void TranslateMatrix(double dx, double dy, double dz)
        {
            var m = new Matrix();
            m.a[0, 3] = dx; m.a[1, 3] = dy; m.a[2, 3] = dz;
            Multiply(m);
        }

        public void TranslateMatrix(gPoint p) { TranslateMatrix(p.x, p.y, p.z); }

        /// <summary>Turns by angle radians about the Z axis, counter-clockwise.</summary>
        public void RotateZMatrix(double angle)
        {
            var m = new Matrix();
            double c = Math.Cos(angle), s = Math.Sin(angle);
            m.a[0, 0] = c; m.a[0, 1] = -s; m.a[1, 0] = s; m.a[1, 1] = c;
            Multiply(m);
        }

        public void RotateXMatrix(double angle)
        {
            var m = new Matrix();
            double c = Math.Cos(angle), s = Math.Sin(angle);
            m.a[1, 1] = c; m.a[1, 2] = -s; m.a[2, 1] = s; m.a[2, 2] = c;
            Multiply(m);
        }

        public void ScaleMatrix(double sx, double sy, double sz)
        {
            var m = new Matrix();
            m.a[0, 0] = sx; m.a[1, 1] = sy; m.a[2, 2] = sz;
            Multiply(m);
        }

        public gPoint Transform(gPoint p)
        {
            return new gPoint(
                a[0, 0] * p.x + a[0, 1] * p.y + a[0, 2] * p.z + a[0, 3],
                a[1, 0] * p.x + a[1, 1] * p.y + a[1, 2] * p.z + a[1, 3],
                a[2, 0] * p.x + a[2, 1] * p.y + a[2, 2] * p.z + a[2, 3]);
        }

        /// <summary>The angle that this matrix turns the X axis by, in the XY plane.</summary>
        public double AngleOfX { get { return Math.Atan2(a[1, 0], a[0, 0]); } }
        /// <summary>The length that this matrix gives a unit X vector.</summary>
        public double ScaleOfX { get { return Math.Sqrt(a[0, 0] * a[0, 0] + a[1, 0] * a[1, 0] + a[2, 0] * a[2, 0]); } }
    }
}
