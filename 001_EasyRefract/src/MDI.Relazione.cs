/*
 * Copies or saves an image of whichever chart or CAD view the tab controls currently show, exports
 * the CAD drawing as DXF, reacts to switching between the traces and travel-time tabs, and builds
 * the printed report. Every image export picks its source from c1DockingTab1.SelectedIndex
 * combined with an inner tab's SelectedIndex, so the same index mapping recurs in imgCopy, imgSave
 * and the report. StampaRelazione fills a language-specific template from ClassPub.Progetto, then
 * redraws charts shot by shot and under forced drawing options to capture them, restoring
 * _indexSel, the inner tab selection and the ClassOpzioniDisegno flags afterwards. Switching the
 * traces tab sets _contesto, which the command click handler reads before redrawing.
 */
using System;
using System.IO;
using System.Drawing;
using System.Resources;
using System.Collections.Generic;
using C1.Win.C1Input;
using System.Windows.Forms;
using System.ComponentModel;
using C1.Win.C1Command;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1Themes;
using C1.Win.C1Chart;
using Dormeto.Translation;
using Dormeto.Report;

namespace EasyRefract
{
	public partial class MDI : C1RibbonForm
	{
		/// <summary>
		/// Places a bitmap of the visible plot on the clipboard. Outer tab 1 holds the traces chart
		/// (inner index 0) and the travel-time chart (inner index 1); outer tab 2 holds TV (0), TG
		/// (1), the CAD view (2) and the 3D chart (3). Any other combination sets no image.
		/// </summary>
		private void imgCopy()
		{
			// When the registration check fails the method returns before the clipboard is
			// touched.
			if (!ClassRegistrazione.FunzioneAbilitata(-1))
			{
				return;
			}
			if (this.c1DockingTab1.SelectedIndex == 1)
			{
				// Cleared once for both inner tabs of this page, so an inner index other than 0 or
				// 1 leaves the clipboard empty rather than holding an earlier image.
				Clipboard.Clear();
				int selectedIndex = this.c1DockingTabtracceDromocrone.SelectedIndex;
				if (selectedIndex != 0)
				{
					if (selectedIndex == 1)
					{
						Image image = this.c1ChartDromocrone.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
						Clipboard.SetImage(image);
					}
				}
				else
				{
					Image image2 = this.c1ChartTracce.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
					Clipboard.SetImage(image2);
				}
			}
			if (this.c1DockingTab1.SelectedIndex == 2)
			{
				int selectedIndex = this.c1DockingTabTvTg.SelectedIndex;
				if (selectedIndex != 0)
				{
					if (selectedIndex != 1)
					{
						if (selectedIndex != 2)
						{
							if (selectedIndex == 3)
							{
								Image image3 = this.c1Chart3D1.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
								Clipboard.SetImage(image3);
							}
						}
						else
						{
							Clipboard.Clear();
							// The CAD control renders its current view to a fixed 1920 by 1080
							// bitmap, independent of the control's on-screen size.
							Image bitmapCurrentView = this.userControl11.axVDPro1.GetBitmapCurrentView(1920, 1080);
							Clipboard.SetImage(bitmapCurrentView);
						}
					}
					else
					{
						Clipboard.Clear();
						Image image4 = this.c1ChartTG.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
						Clipboard.SetImage(image4);
					}
				}
				else
				{
					Clipboard.Clear();
					Image image5 = this.c1ChartTV.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
					Clipboard.SetImage(image5);
				}
			}
		}

		/// <summary>
		/// Asks for a file name and writes the visible plot there, using the same tab mapping as
		/// imgCopy. The format follows the typed extension: names ending in ".jpg" give JPEG,
		/// ".png" give PNG, and anything else, including upper-case extensions since EndsWith
		/// compares case-sensitively here, falls back to BMP.
		/// </summary>
		private void imgSave()
		{
			if (!ClassRegistrazione.FunzioneAbilitata(-1))
			{
				return;
			}
			SaveFileDialog saveFileDialog = new SaveFileDialog();
			saveFileDialog.Filter = "File bitmap (*.bmp)|*.bmp|File jpeg (*.jpg)|*.jpg|File png (*.png)|*.png";
			Bitmap bitmap = new Bitmap(100, 100);
			// Cancelling the dialog writes nothing.
			if (saveFileDialog.ShowDialog() == DialogResult.OK)
			{
				System.Drawing.Imaging.ImageFormat bmp = System.Drawing.Imaging.ImageFormat.Bmp;
				if (saveFileDialog.FileName.EndsWith(".jpg"))
				{
					bmp = System.Drawing.Imaging.ImageFormat.Jpeg;
				}
				else if (saveFileDialog.FileName.EndsWith(".png"))
				{
					bmp = System.Drawing.Imaging.ImageFormat.Png;
				}
				if (this.c1DockingTab1.SelectedIndex == 1)
				{
					int selectedIndex = this.c1DockingTabtracceDromocrone.SelectedIndex;
					if (selectedIndex != 0)
					{
						if (selectedIndex == 1)
						{
							// For the charts the chosen format is passed to GetImage and the
							// returned image is then saved to the selected path.
							Image image = this.c1ChartDromocrone.GetImage(bmp);
							((Bitmap)image).Save(saveFileDialog.FileName);
						}
					}
					else
					{
						Image image = this.c1ChartTracce.GetImage(bmp);
						((Bitmap)image).Save(saveFileDialog.FileName);
					}
				}
				if (this.c1DockingTab1.SelectedIndex == 2)
				{
					int selectedIndex = this.c1DockingTabTvTg.SelectedIndex;
					if (selectedIndex != 0)
					{
						if (selectedIndex != 1)
						{
							if (selectedIndex == 2)
							{
								// The CAD view branch passes the format to Save directly.
								Bitmap bitmapCurrentView = this.userControl11.axVDPro1.GetBitmapCurrentView(1920, 1080);
								bitmapCurrentView.Save(saveFileDialog.FileName, bmp);
							}
						}
						else
						{
							Image image = this.c1ChartTG.GetImage(bmp);
							((Bitmap)image).Save(saveFileDialog.FileName);
						}
					}
					else
					{
						Image image = this.c1ChartTV.GetImage(bmp);
						((Bitmap)image).Save(saveFileDialog.FileName);
					}
				}
			}
		}

		/// <summary>
		/// Writes the active CAD document as DXF; the registration check is made by the ribbon
		/// handler that calls it, not here.
		/// </summary>
		private void esportaDxf()
		{
			SaveFileDialog saveFileDialog = new SaveFileDialog();
			saveFileDialog.Filter = "File dxf (*.dxf)|*.dxf";
			if (saveFileDialog.ShowDialog() == DialogResult.OK)
			{
				this.userControl11.axVDPro1.ActiveDocument.DXFExport(saveFileDialog.FileName);
			}
		}

		private void c1Command9_Click_1(object sender, ClickEventArgs e)
		{
			this.imgCopy();
		}

		private void ribbonButtonImgCopy_Click(object sender, EventArgs e)
		{
			this.imgCopy();
		}

		private void ribbonButtonEsportaImmagine_Click(object sender, EventArgs e)
		{
			if (!ClassRegistrazione.FunzioneAbilitata(-1))
			{
				return;
			}
			this.imgSave();
		}

		private void ribbonButtonEsportaDXF_Click(object sender, EventArgs e)
		{
			if (!ClassRegistrazione.FunzioneAbilitata(-1))
			{
				return;
			}
			this.esportaDxf();
		}

		private void ribbonButtonEsci_Click_1(object sender, EventArgs e)
		{
			base.Close();
		}

		/// <summary>
		/// Only in the line-insertion context, which is set when the travel-time tab is selected,
		/// does this command redraw the travel-time curves and then the picks over them.
		/// </summary>
		private void c1CommandControl1_Click(object sender, ClickEventArgs e)
		{
			if (this._contesto == MDI.EContesto.inserisciRette)
			{
				this.DisegnaDromocrone();
				this.DisegnaPick();
			}
		}

		private void c1CommandControl1_TextChanged(object sender, EventArgs e)
		{
		}

		private void textBoxPosizioneSorgente_TextChanged(object sender, EventArgs e)
		{
		}

		private void c1FlexGrid1_KeyDown(object sender, KeyEventArgs e)
		{
			// Ctrl+V in the grid runs the paste command handler with a null sender and null
			// arguments, so that handler must not rely on either.
			if (e.Control && e.KeyCode == Keys.V)
			{
				this.c1Command2_Click(null, null);
			}
		}

		/// <summary>
		/// Runs on every inner tab change, including the programmatic ones made while building the
		/// report. It first syncs the ribbon tab, then refuses to continue if two shots share a
		/// source position; only after that check passes are _contesto and the charts updated.
		/// </summary>
		private void c1DockingTabtracceDromocrone_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.resetComboBattute();
			if (this.c1DockingTabtracceDromocrone.SelectedIndex == 0)
			{
				this.ribbonTabTracce.Selected = true;
			}
			else if (this.c1DockingTabtracceDromocrone.SelectedIndex == 1)
			{
				this.ribbonTabDromocrone.Selected = true;
			}
			// Compares every ordered pair of shots with exact equality on their source positions.
			// Example: shots at 0, 24 and 0 match at i = 0, j = 2, so the warning appears and the
			// method returns with _contesto and the charts unchanged.
			int count = ClassPub.Progetto.pick.Count;
			for (int i = 0; i < count; i++)
			{
				for (int j = 0; j < count; j++)
				{
					if (i != j && ClassPub.Progetto.pick[i].PosizioneSorgente == ClassPub.Progetto.pick[j].PosizioneSorgente)
					{
						MessageBox.Show(Lr(5062, "L'input dei dati non è corretto.") + " " + Lr(5069, "Verificare la posizione delle sorgenti."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
						return;
					}
				}
			}
			// Traces tab: the context switches, amplifications are loaded, then traces are drawn
			// with the picks on top.
			if (this.c1DockingTabtracceDromocrone.SelectedIndex == 0)
			{
				this._contesto = MDI.EContesto.importazioneTracce;
				this.CaricaAmplificazioniTracce();
				this.DisegnaTracce();
				this.DisegnaPick();
				return;
			}
			this._contesto = MDI.EContesto.inserisciRette;
			// The series list is emptied before DisegnaDromocrone so the travel-time chart is
			// rebuilt from scratch.
			this.c1ChartDromocrone.ChartGroups.Group1.ChartData.SeriesList.Clear();
			this.DisegnaDromocrone();
		}

		private void c1Command9_Click_2(object sender, ClickEventArgs e)
		{
			this.imgCopy();
		}

		private void ribbonButtonRTF_Click(object sender, EventArgs e)
		{
			// The project is saved to the open file first, then the report is built from
			// ClassPub.Progetto.
			this.save(this._fileAperto);
			this.StampaRelazione();
		}

		/// <summary>
		/// Builds the report in order: template header placeholders, general data, geophone
		/// geometry, per-shot traces and pick times, travel-time curves, translated curves for the
		/// reciprocal and GRM methods, interpretation results, other geotechnical parameters, then
		/// charts and the CAD view. When registration is not enabled only the wait cursor is reset.
		/// </summary>
		private void StampaRelazione()
		{
			// The wait cursor is set and DoEvents lets it appear before the long work starts.
			Application.UseWaitCursor = true;
			Application.DoEvents();
			string currentLanguage = ClassTranslate.Translate().CurrentLanguage;
			ClassPrintReport classPrintReport = new ClassPrintReport();
			if (!ClassRegistrazione.FunzioneAbilitata(-1))
			{
				Application.UseWaitCursor = false;
			}
			else
			{
				// Demo and trial flags start as true and are cleared only when the license version
				// is FULL; TRIAL and DEMO versions keep both set.
				ClassPrintReport.DEMO = true;
				ClassPrintReport.TRIAL = true;
				if (ClassRegistrazione.VersionWP(-1) == ClassRegistrazione.EVersion.TRIAL)
				{
					ClassPrintReport.DEMO = true;
					ClassPrintReport.TRIAL = true;
				}
				if (ClassRegistrazione.VersionWP(-1) == ClassRegistrazione.EVersion.DEMO)
				{
					ClassPrintReport.DEMO = true;
					ClassPrintReport.TRIAL = true;
				}
				if (ClassRegistrazione.VersionWP(-1) == ClassRegistrazione.EVersion.FULL)
				{
					ClassPrintReport.DEMO = false;
					ClassPrintReport.TRIAL = false;
				}
				classPrintReport.SelectedLanguage = currentLanguage;
				classPrintReport.showForm(FormWindowState.Maximized);
				Application.DoEvents();
				// The template is chosen per language as
				// StartupPath\Report\<ProductName>_<language>.doc.
				string fileName = Application.StartupPath + "\\Report\\" + Application.ProductName + "_" + currentLanguage + ".doc";
				classPrintReport.LoadDoc(fileName);
				this.AggiungiHeaderFooter(classPrintReport);
				ClassDatiStudioTecnico classDatiStudioTecnico = new ClassDatiStudioTecnico();
				Image image = classDatiStudioTecnico.Logo;
				// scala stays 0 when there is no logo, and the blank white placeholder bitmap is
				// inserted with that value.
				float scala = 0f;
				try
				{
					if (image != null)
					{
						float larghezzaMm = 0f;
						float altezzaMm = 0f;
						float rapporto = (float)image.Height / (float)image.Width;
						scala = 1f;
						// Grows the logo's pixel width one step at a time until its printed size
						// at the image's own DPI reaches 160 mm wide or 18 mm high, then turns the
						// count into a percentage of the real pixel width. Example: 400x100 px at
						// 96 DPI; height first passes 18 mm at 273 px (18.06 mm), the loop exits
						// with scala 274, giving 68.5.
						while ((double)larghezzaMm < 160.0 && (double)altezzaMm < 18.0)
						{
							larghezzaMm = 25.4f * scala / image.HorizontalResolution;
							altezzaMm = 25.4f * (scala * rapporto) / image.VerticalResolution;
							scala += 1f;
						}
						scala = scala / (float)image.Width * 100f;
					}
					else
					{
						image = new Bitmap(100, 100);
						Graphics.FromImage(image).Clear(Color.White);
					}
					classPrintReport.FindAndReplaceImage("<Logo>", image, scala);
				}
				catch (Exception)
				{
					classPrintReport.FindAndReplace("<Logo>", "");
				}
				// The stored header text holds the literal characters backslash-n backslash-r,
				// which are turned into real newlines here.
				classPrintReport.FindAndReplace("<DESCRIPTION>", classDatiStudioTecnico.DatiIntestazione.Replace("\\n\\r", "\n"));
				classPrintReport.FindAndReplace("<Fiscal Code>", classDatiStudioTecnico.CodiceFiscale);
				classPrintReport.FindAndReplace("<VAT>", classDatiStudioTecnico.PartitaIva);
				classPrintReport.FindAndReplace("<VIA>", classDatiStudioTecnico.Via);
				classPrintReport.FindAndReplace("<VIA>", classDatiStudioTecnico.Via);
				classPrintReport.FindAndReplace("<CAP>", classDatiStudioTecnico.CAP);
				classPrintReport.FindAndReplace("<CITY>", classDatiStudioTecnico.Comune);
				classPrintReport.FindAndReplace("<PROV>", classDatiStudioTecnico.Provincia);
				classPrintReport.FindAndReplace("<TELEPHONE1>", classDatiStudioTecnico.TelefonoFisso);
				classPrintReport.FindAndReplace("<TELEPHONE2>", classDatiStudioTecnico.TelefonoCellulatre);
				classPrintReport.FindAndReplace("<FAX>", classDatiStudioTecnico.Fax);
				classPrintReport.FindAndReplace("<EMAIL>", classDatiStudioTecnico.email);
				classPrintReport.FindAndReplace("<WEB>", classDatiStudioTecnico.WEB);
				classPrintReport.FindAndReplace("<WORK DESCRIPTION>", ClassPub.Progetto.Descrizione);
				// The header date is the current month and year, not the survey date.
				classPrintReport.FindAndReplace("<DATE>", DateTime.Now.ToString("MMMM yyyy"));
				classPrintReport.FindAndReplace("<customer>", ClassPub.Progetto.Committente);
				image = ClassPub.Progetto.AllegatoImage;
				try
				{
					if (image != null)
					{
						float larghezzaMm = 0f;
						float altezzaMm = 0f;
						float rapporto = (float)image.Height / (float)image.Width;
						scala = 1f;
						// Same scaling as the logo, bounded by 60 mm wide or 100 mm tall. Example:
						// 300x400 px at 96 DPI; width reaches 60.06 mm at 227 px while height is
						// about 80 mm, so scala ends at 228 and becomes 76.
						while ((double)larghezzaMm < 60.0 && (double)altezzaMm < 100.0)
						{
							larghezzaMm = 25.4f * scala / image.HorizontalResolution;
							altezzaMm = 25.4f * (scala * rapporto) / image.VerticalResolution;
							scala += 1f;
						}
						scala = scala / (float)image.Width * 100f;
						classPrintReport.FindAndReplaceImage("<PHOTO>", image, scala);
					}
					else
					{
						// Without an attached photo the placeholder is simply removed.
						classPrintReport.FindAndReplace("<PHOTO>", "");
					}
				}
				catch (Exception)
				{
					classPrintReport.FindAndReplace("<PHOTO>", "");
				}
				try
				{
					if (ClassPub.LicenseNumber != null)
					{
						int length = ClassPub.LicenseNumber.Length;
					}
					// The <License> placeholder is replaced with empty text on both paths.
					classPrintReport.FindAndReplace("<License>", "");
				}
				catch (Exception)
				{
					classPrintReport.FindAndReplace("<License>", "");
				}
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.InserisciInterruzionePagina();
				classPrintReport.Write(Lr(501, "Dati generali") + " \n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, true, false, "");
				classPrintReport.InsertBookMark(Lr(501, "Dati generali"), true);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				// Tab stops for the label and value lines built by CombineString below.
				classPrintReport.setTabs(3.0, 4.0, 5.0, 6.0, TXTextControl.TabType.LeftTab, TXTextControl.TabType.LeftTab, TXTextControl.TabType.LeftTab, TXTextControl.TabType.LeftTab);
				string text = "";
				text += this.CombineString(Lr(900, "Descrizione"), ClassPub.Progetto.Descrizione, "", true);
				text += this.CombineString(Lr(2716, "Committente"), ClassPub.Progetto.Committente, "", true);
				text += this.CombineString(Lr(2721, "Zona"), ClassPub.Progetto.Cantiere, "", true);
				text += this.CombineString(Lr(2719, "Operatore"), ClassPub.Progetto.Operatore, "", true);
				text += this.CombineString(Lr(2720, "Responsabile"), ClassPub.Progetto.Responsabile, "", true);
				text += this.CombineString(Lr(2722, "Data"), ClassPub.Progetto.Data.ToString("dd/MM/yyyy"), "", true);
				text += this.CombineString(Lr(2703, "Via"), ClassPub.Progetto.Via, "", true);
				text += this.CombineString(Lr(2723, "Latitudine"), ClassPub.Progetto.Latitudine, "°", true);
				text += this.CombineString(Lr(2724, "Longitutine"), ClassPub.Progetto.Longitudine, "°", true);
				text += this.CombineString(Lr(2813, "Altitudine"), ClassPub.Progetto.Altitudine, "m", true);
				classPrintReport.Write(text, ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				Bitmap bitmap = null;
				bitmap = ClassPub.Progetto.LocalizationImage;
				// The localization map is added only when the project has one.
				if (bitmap != null)
				{
					classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				}
				Application.DoEvents();
				classPrintReport.InserisciInterruzionePagina();
				classPrintReport.Write(Lr(5070, "Geometria geofoni") + " \n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, true, false, "");
				classPrintReport.InsertBookMark(Lr(5070, "Geometria geofoni"), true);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				// Table with a header row plus one row per geophone: number, X and Z with one
				// decimal. PosizioniZGeofoni must be at least as long as PosizioniXGeofoni or the
				// indexing fails.
				double[] positionsX = ClassPub.Progetto.PosizioniXGeofoni;
				double[] positionsZ = ClassPub.Progetto.PosizioniZGeofoni;
				string[,] celle = new string[positionsX.Length + 1, 3];
				ClassPrintReport.EnumAlign[,] allineamenti = new ClassPrintReport.EnumAlign[positionsX.Length + 1, 3];
				celle[0, 0] = "";
				allineamenti[0, 0] = ClassPrintReport.EnumAlign.ALIGN_JUSTIFY;
				celle[0, 1] = Lr(5042, "Posizione") + " X \r\n [m]";
				allineamenti[0, 1] = ClassPrintReport.EnumAlign.ALIGN_JUSTIFY;
				celle[0, 2] = Lr(5042, "Posizione") + " Z \r\n [m]";
				allineamenti[0, 2] = ClassPrintReport.EnumAlign.ALIGN_JUSTIFY;
				for (int i = 0; i < positionsX.Length; i++)
				{
					celle[i + 1, 0] = (i + 1).ToString();
					allineamenti[i + 1, 0] = ClassPrintReport.EnumAlign.ALIGN_CENTER;
					celle[i + 1, 1] = positionsX[i].ToString("0.0");
					allineamenti[i + 1, 1] = ClassPrintReport.EnumAlign.ALIGN_JUSTIFY;
					celle[i + 1, 2] = positionsZ[i].ToString("0.0");
					allineamenti[i + 1, 2] = ClassPrintReport.EnumAlign.ALIGN_JUSTIFY;
				}
				classPrintReport.PrintMatrix(celle, allineamenti, Color.AliceBlue, Color.Black, Color.White, Color.Black, true, ref idt);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				Application.DoEvents();
				classPrintReport.setTabs(0.5, 6.0, 6.3, 6.0, TXTextControl.TabType.LeftTab, TXTextControl.TabType.RightTab, TXTextControl.TabType.LeftTab, TXTextControl.TabType.LeftTab);
				classPrintReport.Write(Lr(5071, "Dati battute") + " \n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, true, false, "");
				classPrintReport.InsertBookMark(Lr(5071, "Dati battute"), true);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				text = "";
				// The selected shot and inner tab are saved here and restored after the loop,
				// because the loop redraws the traces chart once per shot. Setting SelectedIndex
				// to 0 fires the tab-change handler when the tab was on 1, which redraws the
				// traces and reruns the duplicate-source check.
				int indexSel = this._indexSel;
				int selectedIndex = this.c1DockingTabtracceDromocrone.SelectedIndex;
				this.c1DockingTabtracceDromocrone.SelectedIndex = 0;
				for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
				{
					// Per shot: a heading, source X and Z rounded to whole metres, the traces
					// chart captured for this shot, then a table of pick times.
					text = Lr(5041, "Battuta") + " " + (i + 1).ToString() + "\r\n";
					text += this.CombineString("\t " + Lr(5022, "Posizione sorgente") + " X", ClassPub.Progetto.pick[i].PosizioneSorgente.ToString("0") + "\t", "m", true);
					text += this.CombineString("\t " + Lr(5022, "Posizione sorgente") + " Z", ClassPub.Progetto.pick[i].PosizioneSorgenteZ.ToString("0") + "\t", "m", true);
					text += "\r\n";
					classPrintReport.Write(text, ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					// DisegnaTracce and DisegnaPick draw the shot given by _indexSel, so setting
					// it first makes the captured chart belong to shot i.
					this._indexSel = i;
					this.DisegnaTracce();
					this.DisegnaPick();
					bitmap = (Bitmap)this.c1ChartTracce.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
					classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					// One row per pick, with the position taken from the geophone X array at the
					// same index, so a shot must not have more picks than there are geophones;
					// rows beyond a shot's pick count stay null.
					celle = new string[positionsX.Length + 1, 2];
					allineamenti = new ClassPrintReport.EnumAlign[positionsX.Length + 1, 2];
					celle[0, 0] = Lr(5072, "Posizione geofono") + " \r\n [m]";
					allineamenti[0, 0] = ClassPrintReport.EnumAlign.ALIGN_JUSTIFY;
					celle[0, 1] = Lr(1731, "Tempo") + " \r\n [ms]";
					allineamenti[0, 1] = ClassPrintReport.EnumAlign.ALIGN_JUSTIFY;
					for (int j = 0; j < ClassPub.Progetto.pick[i].List.Count; j++)
					{
						celle[j + 1, 0] = positionsX[j].ToString("0.0");
						allineamenti[j + 1, 0] = ClassPrintReport.EnumAlign.ALIGN_LEFT;
						// Times are stored in seconds and printed in milliseconds with four
						// decimals, e.g. 0.0125 s becomes 12.5000.
						celle[j + 1, 1] = (ClassPub.Progetto.pick[i].List[j].Time * 1000.0).ToString("0.0000");
						allineamenti[j + 1, 1] = ClassPrintReport.EnumAlign.ALIGN_LEFT;
					}
					classPrintReport.PrintMatrix(celle, allineamenti, Color.AliceBlue, Color.Black, Color.White, Color.Black, true, ref idt);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				}
				this._indexSel = indexSel;
				this.c1DockingTabtracceDromocrone.SelectedIndex = selectedIndex;
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				Application.DoEvents();
				classPrintReport.Write(Lr(5013, "Dromocrone") + " \n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, true, false, "");
				classPrintReport.InsertBookMark(Lr(5013, "Dromocrone"), true);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				// Drawing options are global, so they are saved, forced to show only plain
				// travel-time curves, and restored after capture. Refresh makes the chart repaint
				// before GetImage reads it.
				bool dromocrone = ClassOpzioniDisegno.Istanza().Dromocrone;
				bool dromocroneTraslate = ClassOpzioniDisegno.Istanza().DromocroneTraslate;
				ClassOpzioniDisegno.Istanza().Dromocrone = true;
				ClassOpzioniDisegno.Istanza().DromocroneTraslate = false;
				this.DisegnaDromocrone();
				this.c1ChartDromocrone.Refresh();
				bitmap = (Bitmap)this.c1ChartDromocrone.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
				classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				ClassOpzioniDisegno.Istanza().Dromocrone = dromocrone;
				ClassOpzioniDisegno.Istanza().DromocroneTraslate = dromocroneTraslate;
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				Application.DoEvents();
				// Translated curves are produced only for the reciprocal and GRM methods. After
				// capturing them the saved options are restored and the chart redrawn, so the
				// screen returns to the user's settings.
				if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Reciproco || ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM)
				{
					classPrintReport.Write(Lr(5015, "Dromocrone traslate") + " \n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, true, false, "");
					classPrintReport.InsertBookMark(Lr(5015, "Dromocrone traslate"), true);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					dromocrone = ClassOpzioniDisegno.Istanza().Dromocrone;
					dromocroneTraslate = ClassOpzioniDisegno.Istanza().DromocroneTraslate;
					ClassOpzioniDisegno.Istanza().Dromocrone = false;
					ClassOpzioniDisegno.Istanza().DromocroneTraslate = true;
					this.DisegnaDromocrone();
					this.c1ChartDromocrone.Refresh();
					bitmap = (Bitmap)this.c1ChartDromocrone.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
					classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					ClassOpzioniDisegno.Istanza().Dromocrone = dromocrone;
					ClassOpzioniDisegno.Istanza().DromocroneTraslate = dromocroneTraslate;
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					ClassOpzioniDisegno.Istanza().Dromocrone = dromocrone;
					ClassOpzioniDisegno.Istanza().DromocroneTraslate = dromocroneTraslate;
					this.DisegnaDromocrone();
					this.c1ChartDromocrone.Refresh();
					Application.DoEvents();
				}
				// The section title defaults to the GRM wording; intercept, critical distance and
				// reciprocal replace it, and any other type keeps the default.
				text = Lr(5073, "Interpretazione G.R.M.");
				ETipoElaborazione tipoEaborazione = ClassPub.Progetto.TipoEaborazione;
				if (tipoEaborazione != ETipoElaborazione.Intercetta)
				{
					if (tipoEaborazione != ETipoElaborazione.CriticalDistance)
					{
						if (tipoEaborazione != ETipoElaborazione.Reciproco)
						{
							if (tipoEaborazione == ETipoElaborazione.GRM)
							{
								text = Lr(5073, "Interpretazione G.R.M.");
							}
						}
						else
						{
							text = Lr(5075, "Interpretazione col metodo reciproco");
						}
					}
					else
					{
						text = Lr(5145, "Interpretazione col metodo Critical Distance");
					}
				}
				else
				{
					text = Lr(5074, "Interpretazione col metodo dell'intercetta");
				}
				classPrintReport.Write(text + " \n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, true, false, "");
				classPrintReport.InsertBookMark(text, true);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				// Only GRM adds its XY value before the results table.
				if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM)
				{
					text = "\t XY: " + ClassPub.Progetto.XY.ToString() + "\r\n";
					classPrintReport.Write(text, ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				}
				// CreaMatriceRisultati and CreaMatriceAltriParametri fill new cell and alignment
				// arrays through out parameters, replacing the tables used earlier.
				this.CreaMatriceRisultati(out celle, out allineamenti);
				classPrintReport.PrintMatrix(celle, allineamenti, Color.AliceBlue, Color.Black, Color.White, Color.Black, true, ref idt);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				text = Lr(5076, "Altri parametri geotecnici");
				classPrintReport.Write(text + " \n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, true, false, "");
				classPrintReport.InsertBookMark(text, true);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				this.CreaMatriceAltriParametri(out celle, out allineamenti);
				classPrintReport.PrintMatrix(celle, allineamenti, Color.AliceBlue, Color.Black, Color.White, Color.Black, true, ref idt);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				// Legend written after the parameters table for the four modulus abbreviations.
				classPrintReport.Write("G0: " + Lr(5077, "Modulo di deformazione al taglio") + ";\n", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("Ed: " + Lr(5078, "Modulo edometrico") + ";\n", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("M0: " + Lr(5079, "Modulo di compressibilità volumetrica") + ";\n", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("Ey: " + Lr(5080, "Modulo di Young") + ";\n", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				// The TV and TG charts are captured as they are currently drawn; nothing redraws
				// them here.
				if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM)
				{
					bitmap = (Bitmap)this.c1ChartTV.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
					classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					bitmap = (Bitmap)this.c1ChartTG.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
					classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				}
				// The CAD document is made the default and zoomed to fit before the 1920 by 1080
				// capture, so the report shows the whole drawing rather than the user's current
				// zoom.
				this.userControl11.axVDPro1.ActiveDocument.SetAsDefaultCad();
				this.userControl11.axVDPro1.ZoomAll();
				bitmap = this.userControl11.axVDPro1.GetBitmapCurrentView(1920, 1080);
				classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				// The 3D chart is added only for the reciprocal and GRM methods, again captured as
				// currently drawn.
				if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Reciproco || ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM)
				{
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					bitmap = (Bitmap)this.c1Chart3D1.GetImage(System.Drawing.Imaging.ImageFormat.Bmp);
					classPrintReport.AddImage(bitmap, -1f, ClassPrintReport.EnumAlign.ALIGN_JUSTIFY, -1L);
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
					classPrintReport.Write("\n\r", ClassPrintReport.EnumAlign.ALIGN_CENTER, false, false, "");
				}
				Application.DoEvents();
				classPrintReport.StampaIndiceVeloce();
				classPrintReport.CaricaTV();
				// The wait cursor is cleared here, after the final report calls.
				Application.UseWaitCursor = false;
			}
		}
	}
}
