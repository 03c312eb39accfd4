/*
 * Shared WinForms helpers: a reusable save dialog and folder browser, circular cropping of profile
 * pictures, one-pixel borders, text shortening with an ellipsis, comma-tolerant number parsing and
 * a cached project-name comparer.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;
using CyveVel.Model;

namespace GeoDropBoxLogin.classes
{
    internal static class Utility
    {
		public static SaveFileDialog SFD = new SaveFileDialog() { OverwritePrompt = true };
		public static FolderBrowserDialog FBD = new FolderBrowserDialog() { SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) };

		#region PROFILE PIC UTILITY

		/// <summary>
		/// Crops to a centred circle whose diameter is the shorter side. A 200x100 image gives
		/// diameter 100, so it is drawn at X = floor((100-200)*0.5) = -50, cutting 50 pixels from
		/// each side. The white ellipse backs transparent areas, and the clip keeps drawing inside
		/// the circle.
		/// </summary>
		internal static Image RectToCircleImage(Image img)
		{
			var diameter = Math.Min(img.Width, img.Height);
			var bmp = new Bitmap(diameter, diameter);

			using (var path = new System.Drawing.Drawing2D.GraphicsPath())
			{
				path.AddEllipse(0, 0, diameter, diameter);
				using (Graphics g = Graphics.FromImage(bmp))
				{
					g.FillEllipse(Brushes.White, 0, 0, diameter, diameter);
					g.SetClip(path);

					Point point = Point.Empty;
					if(img.Height != img.Width)
					{
						if(diameter == img.Height)
						{
							point.X += (int)Math.Floor((diameter - img.Width) * 0.5);
						}
						else
						{
							point.Y += (int)Math.Floor((diameter - img.Height) * 0.5);
						}
					}
					g.DrawImage(img, point);
				}
			}
			return bmp;
		}

		#endregion

		#region UI TEXT UTILITY

		internal static void AddBorder(PaintEventArgs e, Color c)
		{
			using (Pen line = new Pen(c))
			{
				// Right and Bottom lie one pixel past the rectangle, hence the -1; the edges
				// follow the clip rectangle, which is the area being repainted.
				e.Graphics.DrawLine(line, new Point(e.ClipRectangle.Left, e.ClipRectangle.Top),
					new Point(e.ClipRectangle.Right - 1, e.ClipRectangle.Top));
				e.Graphics.DrawLine(line, new Point(e.ClipRectangle.Right - 1, e.ClipRectangle.Top),
					new Point(e.ClipRectangle.Right - 1, e.ClipRectangle.Bottom - 1));
				e.Graphics.DrawLine(line, new Point(e.ClipRectangle.Right - 1, e.ClipRectangle.Bottom - 1),
					new Point(e.ClipRectangle.Left, e.ClipRectangle.Bottom - 1));
				e.Graphics.DrawLine(line, new Point(e.ClipRectangle.Left, e.ClipRectangle.Bottom - 1),
					new Point(e.ClipRectangle.Left, e.ClipRectangle.Top));
			}
		}

		internal static string CutStringAddDots(string s, Graphics gr, Font f, float w)
		{
			// Each pass drops four characters and appends "...", a net loss of one, until the text
			// fits w or is three characters long; "Documento" becomes "Docum..." after one pass.
			while (gr.MeasureString(s, f).Width > w && s.Length > 3)
			{
				s = s.Substring(0, s.Length - 4) + "...";
			}
			return s;
		}

		internal static string CutStringAddDots(string s, int length)
		{
			if (s.Length > length)
			{
				// "ProjectAlpha" with length 8 gives "Proje...", exactly 8 characters; length must
				// be at least 3.
				s = s.Substring(0, length - 3) + "...";
			}
			return s;
		}

		internal static double StrToDouble(string s)
		{
			// "45,5" and "45.5" both give 45.5; non-numeric text throws FormatException.
			return Convert.ToDouble(s.Replace(",", "."), CultureInfo.InvariantCulture);
		}
		#endregion

		#region STREAM

		public static void CopyStream(Stream input, Stream output)
		{
			input.CopyTo(output);
		}

		#endregion

		#region COMPARATOR

		public class ProjectComparer : IComparer<Progetto>
		{
			public int Compare(Progetto x, Progetto y)
			{
				return String.Compare(((NuovoProgetto)x).NomeProgetto, ((NuovoProgetto)y).NomeProgetto);
			}
		}
		static ProjectComparer projectComparer; // cache comparer
		internal static IComparer<Progetto> GetProjectComparer()
		{
			if (projectComparer == null)
				projectComparer = new ProjectComparer();

			return projectComparer;
		}

		#endregion
	}
}
