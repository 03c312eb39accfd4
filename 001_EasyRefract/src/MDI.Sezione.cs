/*
 * Ribbon and mouse handlers for the main form write drawing options or grid flags into the shared
 * ClassOpzioniDisegno instance or ClassPub.Progetto, then redraw only the affected view: traces,
 * travel-time curves or section. The CAD control's mouse events move the section caption by
 * dragging: MouseDown stores an anchor in movTMP, MouseMove adds each step's offset to
 * DidascaliaX/Y and redraws, and MouseUp clears the anchor. A movTMP of (0,0) stands for "no drag
 * in progress". Other handlers show collected errors, open CAD printing, start updates, or save
 * the project before handing it to the geo dropbox explorer.
 */
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;

using C1.Win.C1Command;
using C1.Win.C1Ribbon;

//AGGIORNAMENTI
using GeoDropBoxLogin;
using Dormeto.xDirectCad;
using static Dormeto.xDirectCad.GCadPrint;
using Dormeto.Report;
using Dormeto.xDirectCad.DormeToCad;
using Dormeto.xDirectCad.DormeToCad.Objects;
using static Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum;
using System.Diagnostics;

namespace EasyRefract
{
	public partial class MDI : C1RibbonForm
	{
		private enum EContesto
		{
			SEMIONDA = 0,
			SEZIONE = 1,
			DROMOCRONA = 2,
			Dromo,
			nessuno,
			normale,
			importazioneTracce,
			inserisciRette,
			spostaRette,
			eliminaRette
		}

		private void ribbonColorPickerSemionda_Click(object sender, EventArgs e)
		{
			ClassOpzioniDisegno.Istanza().ColoreSemionda = ribbonColorPickerSemionda.Color;
			ribbonColorPickerSemionda.DefaultColor = ClassOpzioniDisegno.Istanza().ColoreSemionda;
			DisegnaTracce();
		}

		private void ribbonColorPickerSemionda_SelectedColorChanged(object sender, EventArgs e)
		{
			ClassOpzioniDisegno.Istanza().ColoreSemionda = ribbonColorPickerSemionda.Color;
			ribbonColorPickerSemionda.DefaultColor = ClassOpzioniDisegno.Istanza().ColoreSemionda;
			DisegnaTracce();
		}

		private void ribbonToggleButtonGrigliaTracce_Click(object sender, EventArgs e)
		{
			ClassPub.Progetto.GrigliaTRacce = ribbonToggleButtonGrigliaTracce.Pressed;
			// The project flag is stored before this check, so while events are suppressed the
			// flag still follows the button but no redraw happens.
			if (_saltaEventi) return;
			DisegnaTracce();
		}

		private void ribbonToggleButtonGrigliaDromocrone_Click(object sender, EventArgs e)
		{
			ClassPub.Progetto.GrigliaDromocrone = ribbonToggleButtonGrigliaDromocrone.Pressed;
			if (_saltaEventi) return;
			DisegnaDromocrone();
		}
		private void ribbonToggleButtonGrigliaProfilo_Click(object sender, EventArgs e)
		{
			ClassPub.Progetto.GrigliaProfilo = ribbonToggleButtonGrigliaProfilo.Pressed;
			if (_saltaEventi) return;
			disegnaSezione();
		}

		private void ribbonButtonPosizioneTracce_Click(object sender, EventArgs e)
		{
			FormOrganizzaTracce elFrm = new FormOrganizzaTracce();
			elFrm.IndexTraccia = _indexSel;
			elFrm.ShowDialog();
			
			// Traces are redrawn only when the current context is SEMIONDA; in other contexts the
			// new order shows up on the next trace drawing.
			if(_contesto == EContesto.SEMIONDA) DisegnaTracce();
		}

		private void splitContainer3_SplitterMoved(object sender, SplitterEventArgs e)
		{
			
		}

		private void ribbonButtonInfoErrors_Click(object sender, EventArgs e)
		{
			string tmp = Application.ProductName + " " + Application.ProductVersion + "   ";
			if (Program.ElencoErrori.Count > 0)
			{
				tmp += "\r\nErrors:\r\n";

				// Each recorded error adds its message and stack trace, each followed by a blank
				// line.
				for (int i = 0; i < Program.ElencoErrori.Count; i++)
				{
					tmp += Program.ElencoErrori[i].Exception.Message + "\r\n\r\n";
					tmp += Program.ElencoErrori[i].Exception.StackTrace + "\r\n\r\n";
				}
			}

			if (tmp.Length > 0)
				MessageBox.Show(tmp, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
		}

		private void button3_Click_1(object sender, EventArgs e)
		{
			// Lists 24 trace numbers: 12 down to 1, then 13 up to 24.
			int[] ordine = { 12, 11, 10, 9, 8, 7, 6, 5, 4, 3, 2, 1, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24 };
			AssegnaOrdineTracce(ordine);
		}

		private void ribbonButton2_Click_1(object sender, EventArgs e)
		{
			
		}

		private void button3_Click_2(object sender, EventArgs e)
		{
		}

		private void WebBrowser1_Load(object sender, EventArgs e)
		{

		}

		private void ribbonButton2_Click_2(object sender, EventArgs e)
		{
		}

		private void ribbonToggleButtonEffettiVisivi_Click(object sender, EventArgs e)
		{
			C1.Win.C1Chart.C1Chart[] charts = { c1ChartDromocrone, c1ChartTV, c1ChartTG };
			
			foreach (C1.Win.C1Chart.C1Chart chartTmp in charts)
			{
				for (int i = 0; i < chartTmp.VisualEffects.Styles.Count; i++)
				{
					C1.Win.C1Chart.VisualEffectsStyle style = chartTmp.VisualEffects.Styles[i];
					// In each of the three charts, only styles whose name contains "Default"
					// follow the toggle; all other styles keep their state.
					if (style.Name.Contains("Default"))
					{
						style.Enabled = ribbonToggleButtonEffettiVisivi.Pressed;
					}
				}
			}
			
		}

		private void splitContainer3_Panel2_Paint(object sender, PaintEventArgs e)
		{

		}

		private void timerdemo_Tick(object sender, EventArgs e)
		{
			// If counter starts at 0, each tick adds 1000 and the label shows whole ticks; the
			// 21st tick reaches 21000, which is past 20000, and exits.
			counter += 1000;
			ribbonLabelCount.Text = (counter / 1000).ToString();
			if (counter > 20000) Application.Exit();
		}

		#region direct cad

		internal void StampaDirectCad()
		{
			// printSettings is passed by ref, so the print dialog can change the form's stored
			// settings.
			GCadPrint newPrint = new GCadPrint(userControl11.axVDPro1.ActiveDocument, ref printSettings);
			// An exception thrown by the dialog is caught and discarded, so no message is shown.
			try
			{
				newPrint.ShowDialog();
			}
			catch (Exception)
			{
			}
		}

		private void AxVDPro1_MouseDown(object sender, MouseEventArgs e)
		{
			GCadObjBase itemPremuto = userControl11.axVDPro1.ActiveDocument.GetEntityFromPoint(e.X, e.Y, EnumObjectType.EArc);
			if (itemPremuto != null)
			{
				// A drag starts only when the arc under the pointer carries labDidascalia as its
				// Tag; clicks on any other entity leave movTMP unchanged.
				if (itemPremuto.Tag == labDidascalia)
				{
					float tmpX = (float)e.X;

					// The anchor is kept in drawing units, not pixels, so MouseMove can subtract
					// it directly from converted pointer positions.
					movTMP = new PointF((float)userControl11.axVDPro1.ActiveDocument.xPixToPt(ref tmpX), (float)userControl11.axVDPro1.ActiveDocument.yPixToPt((float)e.Y));
				}
				
			}

		}

		private void AxVDPro1_MouseUp(object sender, MouseEventArgs e)
		{
			if (movTMP.X != 0f && movTMP.Y != 0f)
			{
				// Resetting to (0,0) ends the drag, because MouseMove treats a zero anchor as "not
				// dragging".
				movTMP = new Point(0, 0);
				disegnaSezione();
			}
		}

		private void AxVDPro1_MouseMove(object sender, MouseEventArgs e)
		{
			float tmpX = (float)e.X;
			double x = userControl11.axVDPro1.ActiveDocument.xPixToPt(ref tmpX);
			double y = userControl11.axVDPro1.ActiveDocument.yPixToPt(e.Y);

			ribbonLabelDesc.Text = String.Format("X: {0} m; Y: {1} m", x.ToString("0.00"), y.ToString("0.00"));


			// Example: with the anchor at (10, 5) and the pointer at (12, 4.5), DidascaliaX grows
			// by 2 and DidascaliaY drops by 0.5.
			if (movTMP.X != 0f || movTMP.Y != 0f)
			{

				PointF resMov = new PointF((float)x, (float)y);

				double diffX = resMov.X - movTMP.X;
				double diffY = resMov.Y - movTMP.Y;

				if (diffX != 0) ClassOpzioniDisegno.Istanza().DidascaliaX += diffX;
				if (diffY != 0) ClassOpzioniDisegno.Istanza().DidascaliaY += diffY;

				// The anchor moves to the current point, so the next move adds only the new step
				// and not the whole distance from the start.
				movTMP = resMov;
				disegnaSezione();
			}

		}

		private void userControl11_MouseMove(object sender, MouseEventArgs e)
		{

		}
		#endregion
		#region geo dropbox
		private void rb_geodropbox_Click(object sender, EventArgs e)
		{
			#region geo dropbox
			// With no existing open file, the project is saved in the startup folder under a name
			// built from the current time in yyyy_MM_dd_HH_mm_ss form.
			string startPath = System.IO.File.Exists(_fileAperto) ? _fileAperto : Application.StartupPath + "\\" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm_ss") + ".rft";
			// Saving comes before the explorer opens, so the path it receives holds the current
			// project state.
			save(startPath);
			
			string lat = ClassPub.Progetto.Latitudine;
			string lon = ClassPub.Progetto.Longitudine;
			string cantiere = ClassPub.Progetto.Cantiere;
			geodropbox.ShowExplorer(startPath, new string[] { "rft" }, lat, lon, cantiere);
			#endregion
		}
        #endregion

        #region gestione banner aggiornamento
        private void c1CommandPreviewCad_Click(object sender, ClickEventArgs e)
        {
            StampaDirectCad();
        }

        #endregion

        #region Aggiornamento 18/05/2017
        private void RibbonButtonAggiornamento_Click(object sender, EventArgs e)
        {
            Program.aggiornamenti.EseguiAggiornamentoGPA_WP();
        }
        #endregion

        private void c1ChartTracce_MouseUp(object sender, MouseEventArgs e)
        {
            

        }

        protected override void Dispose(bool disposing)
        {
            // The designer components are released only on an explicit dispose, not during
            // finalization; the base class is disposed in both cases.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
	}
}
