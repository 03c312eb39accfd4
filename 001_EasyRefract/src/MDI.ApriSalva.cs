/*
 * Keeps the project in ClassPub.Progetto and the main window's controls in step for the selected
 * shot, whose index _indexSel is used for both the pick list and the file list. It handles opening
 * and saving .rft projects, the pick grid, clipboard copy and paste, one tab per shot, the chart
 * mouse readout, and a timer that shows and enables tools. Data goes two ways: ToGrid copies the
 * selected shot's picks and source fields into the grid and controls, and SalvaDatiScoppio writes
 * them back. _saltaEventi is raised while controls are set from code so that handlers which check
 * it do not write back. _fileModificato marks unsaved edits, and _contesto is the current chart
 * mode. Open resets the project, loads the file, sets _indexSel to 0 and then builds the tabs,
 * drawings and grid, in that order.
 */
using System;
using System.Collections.Generic;
using System.Deployment.Application;
using System.Drawing;
using					  System.IO;
using System.Linq;
using					  System.Windows.Forms;
using					  C1.Win.C1Input;
using					  C1.Win.C1Ribbon;
using					  C1.Win.C1Command;
using					  C1.Win.C1List;
using					  C1.Win.C1Chart;
using					  C1.Win.C1FlexGrid;
using					  C1.Framework;
using C1.Win.C1Themes;
using C1.Win.C1Ribbon.Localization;
using C1.Win.C1Chart3D;
using Microsoft.VisualBasic.FileIO;
using Data_Analysis;
using FileStandard.SEG2;
 

using TXTextControl;
using Dormeto.WebBrowser;
using System.Net.NetworkInformation;


namespace		EasyRefract
{
 
	public partial class MDI	:  C1RibbonForm
		  
	{
		#region FORM_BASE_INTERFACE


		/// <summary>
		/// Rebuilds the grid from the project. Row 0 is the header, and geophone ig goes in row
		/// ig+1: its position in column 1, its pick time in ms in column 2, and a hidden X in
		/// column 3. It then loads the selected shot's initial layer and source coordinates into
		/// their controls.
		/// </summary>
		private void ToGrid()
		{
			// Clears only the cell contents, so the row and column sizes set below are kept.
			c1FlexGrid1.Clear(ClearFlags.Content);
			c1FlexGrid1[0, 1] = Lr(5042, "Posizione") + " " + Lr(5107, "del") + " \r\n " + Lr(5043, "geofono") + " \n\r [m]";
			c1FlexGrid1[0, 2] = Lr(5044, "Selezione") + " \r\n [msec]";
			c1FlexGrid1[0, 3] = "X \r\n [m]";
			c1FlexGrid1.Rows[0].Height = 45;
			c1FlexGrid1.Cols[1].Width = 150;
			c1FlexGrid1.ExtendLastCol = true;
			// The picks are sorted by track id first. Column 3 is filled by matching track id,
			// like the time column.
			bool haPick = _indexSel >= 0 && _indexSel < ClassPub.Progetto.pick.Count;
			if (haPick)
			{
				ClassPub.Progetto.pick[_indexSel].List.Sort(CompareByTrackId);
			}
			double[] dist = ClassPub.Progetto.PosizioniXGeofoni;
			// One header row plus one row per geophone; with 24 geophone positions, Rows.Count
			// becomes 25.
			c1FlexGrid1.Rows.Count = dist.Length + 1;
			for (int ig = 0; ig < dist.Length; ig++)
			{
				c1FlexGrid1[ig + 1, 1] = dist[ig];
				// X and time are matched by trkId rather than by list position, so a missing pick
				// leaves its row's cells empty.
				for (int j = 0; haPick && j < ClassPub.Progetto.pick[_indexSel].List.Count; j++)
				{
					// trkId counts from 1, so the pick with trkId 3 fills row 3, which belongs to
					// geophone index 2.
					if (ClassPub.Progetto.pick[_indexSel].List[j].trkId == (ig + 1))
					{
						c1FlexGrid1[ig + 1, 3] = ClassPub.Progetto.pick[_indexSel].List[j].X.ToString("0.00");
						// Pick times are kept in seconds and shown in milliseconds: 0.0125 becomes
						// "12.5000".
						c1FlexGrid1[ig + 1, 2] = (ClassPub.Progetto.pick[_indexSel].List[j].Time*1000).ToString("0.0000");
					}
				}
			}
			
			// Column 3 is hidden but still filled, because SalvaDatiScoppio reads it back as the
			// geophone X.
			c1FlexGrid1.Cols[3].Visible = false;
			if (haPick)
			{
				// With the flag set, comboBoxStratoIniziale_SelectedIndexChanged returns at once
				// instead of saving the values being loaded.
				_saltaEventi = true;
				if (comboBoxStratoIniziale.Items.Count > 0)
				{
					// StratoIniziale counts from 1 and the combo index from 0, so layer 2 selects
					// index 1. An empty combo is left unchanged.
					comboBoxStratoIniziale.SelectedIndex = ClassPub.Progetto.pick[_indexSel].StratoIniziale - 1;
				}
				
				textBoxPosizioneSorgente.Text = ClassPub.Progetto.pick[_indexSel].PosizioneSorgente.ToString();
				textBoxPosizioneSorgenteZ.Text = ClassPub.Progetto.pick[_indexSel].PosizioneSorgenteZ.ToString();
				_saltaEventi = false;
			}
		}
		
		/// <summary>
		/// The undo state is saved before SalvaDatiScoppio changes the project with the edited row.
		/// </summary>
		private void c1FlexGrid1_AfterEdit(object sender, RowColEventArgs e)
		{
			ClassUndoRedo.SalvaStato();
			SalvaDatiScoppio(e.Row);
		}

		/// <summary>
		/// Copies the source position, source Z and initial layer from the controls into the
		/// selected shot's pick. When e_row is 0 or more it also stores that grid row as a pick and
		/// redraws. A value of -1 saves only the shot fields. Nothing changes when
		/// FunzioneAbilitata is false or _indexSel is not a valid pick index.
		/// </summary>
		private void SalvaDatiScoppio(int e_row)
		{
			if (!ClassRegistrazione.FunzioneAbilitata())
			{
				return;
			}
			
			if (this._indexSel == -1) return;
			if (this._indexSel >= ClassPub.Progetto.pick.Count) return;
			
			_fileModificato = true;
			ClassPub.Progetto.pick[_indexSel].PosizioneSorgente = convDouble(textBoxPosizioneSorgente.Text);
			ClassPub.Progetto.pick[_indexSel].PosizioneSorgenteZ = convDouble(textBoxPosizioneSorgenteZ.Text);
			// Combo index 0 gives layer 1. With no selection (-1), the layer becomes 0.
			ClassPub.Progetto.pick[_indexSel].StratoIniziale = comboBoxStratoIniziale.SelectedIndex + 1;
			// Any initial layer above 1 sets EscludiSorgenteNellaRegressione to true. Nothing here
			// sets it back to false.
			if(ClassPub.Progetto.pick[_indexSel].StratoIniziale > 1)
			{
				ClassPub.Progetto.pick[_indexSel].EscludiSorgenteNellaRegressione = true;
			}
			if (e_row >= 0)
			{
				// Null cells become "" so that ToString below works; convDouble then reads "" as
				// 0.
				if (c1FlexGrid1[e_row, 1] == null) c1FlexGrid1[e_row, 1] = "";
				if (c1FlexGrid1[e_row, 2] == null) c1FlexGrid1[e_row, 2] = "";
				if (c1FlexGrid1[e_row, 3] == null) c1FlexGrid1[e_row, 3] = "";

				// The grid shows milliseconds and the pick stores seconds: "12.5" becomes 0.0125.
				double ms = convDouble(c1FlexGrid1[e_row, 2].ToString()) / 1000;
				// The grid row number is used as the track id, matching ToGrid, which puts trkId
				// ig+1 in row ig+1.
				int idxTrk = e_row;
				double xGeo = convDouble(c1FlexGrid1[e_row, 3].ToString());
				// Modify is tried first, and Add runs only when Modify returns false.
				if (!ClassPub.Progetto.pick[_indexSel].Modify(ms, idxTrk, xGeo))
				{
					ClassPub.Progetto.pick[_indexSel].Add(ms, idxTrk, xGeo);
				}

				// Normal mode redraws traces and picks, and the three line modes redraw only the
				// travel-time curves. Any other mode redraws nothing.
				if (_contesto == EContesto.normale)
				{
					DisegnaTracce();
					DisegnaPick();
				}
				else if (_contesto == EContesto.inserisciRette || _contesto == EContesto.spostaRette || _contesto == EContesto.eliminaRette)
				{
					DisegnaDromocrone();
				}
			}
		}
		
		/// <summary>
		/// If TryParse fails, res stays 0, so text that is empty or not a number gives 0 and no
		/// exception. Parsing uses the current culture.
		/// </summary>
		private double convDouble(string value)
		{
			double res;
			double.TryParse(value, out res);
			return res;	
		}

		/// <summary>
		/// Same as convDouble: text that cannot be parsed gives 0.
		/// </summary>
		private int convInt(string value)
		{
			int res;
			int.TryParse(value, out res);
			return res;
		}

		/// <summary>
		/// The last mouse position in data units of whichever chart is shown; it is overwritten on
		/// every move.
		/// </summary>
		private double _xMoveUser;
		private double _yMoveUser;

		/// <summary>
		/// Turns the cursor's pixel position into data coordinates on the traces chart (tab 0) or
		/// the travel-time chart and shows them in ribbonLabelDesc. In import mode it names the
		/// trace under the cursor and can drive the zoom window. In move mode, dragging with the
		/// left button moves a break.
		/// </summary>
		private void c1Chart1_MouseMove(object sender, MouseEventArgs e)
		{
			_xMovePix = e.X;
			_yMovePix = e.Y;
			string desc = "";
			if(c1DockingTabtracceDromocrone.SelectedIndex==0)
			{
				c1ChartTracce.ChartGroups.Group0.CoordToDataCoord(_xMovePix, _yMovePix, ref _xMoveUser, ref _yMoveUser);
				desc ="X: " + _xMoveUser.ToString("0.0") + " m; " + Lr(1731, "Tempo") + ": " + _yMoveUser.ToString("0.0000") + " s";
			}
			else
			{
				c1ChartDromocrone.ChartGroups.Group0.CoordToDataCoord(_xMovePix, _yMovePix, ref _xMoveUser, ref _yMoveUser);
				desc = "X: " + _xMoveUser.ToString("0.0") + " m; " + Lr(1731, "Tempo") + ": " + _yMoveUser.ToString("0.0000") + " s";
			}
			
			
			   // In any other mode, only the coordinate text built above is shown.
			   switch (_contesto)
			   {
			   	case EContesto.importazioneTracce:
					try
					{
						double xDataPts = -1.0D;
	                    double yDataPts = -1.0D;
	                    // Uses the current cursor position, changed to chart client coordinates,
	                    // rather than the event's coordinates.
	                    Point position = Control.MousePosition;
	                    position = c1ChartTracce.PointToClient(position);
	                    if (c1ChartTracce.ChartGroups.Group0.CoordToDataCoord(position.X, position.Y, ref xDataPts, ref yDataPts))
	                    {
	                        int indexSerieX = -1, indexPointY = -1;
	                        c1ChartTracce.ChartGroups.Group0.CoordToSeriesIndex(position.X,position.Y,PlotElementEnum.Points, ref indexSerieX, ref indexPointY);
	                        // When no series is under the cursor, the stored pixel position is set
	                        // to -1 and the method returns before the label is updated.
	                        if (indexSerieX == -1)
	                        {
	                            
	                            this._xMovePix = -1;
	                            this._yMovePix = -1;
	                            c1ChartTracce.Refresh();
	                            return;
	                        }else{
	                        	// A series without a Tag is skipped, because the Tag holds the
	                        	// track number that is cast to int below.
	                        	if(c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList[indexSerieX].Tag ==null)
	                        		{
	                        		return;
	                        		}
	                        }
	                        int numTraccia = (int)c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList[indexSerieX].Tag;
	                        desc = Lr(5049, "ID Traccia") +": "+ numTraccia.ToString() + "; " + Lr(1731, "Tempo") + ": " + (yDataPts).ToString("0.0000") + " ms";
	                        if (ribbonToggleButtonZoomFilestraSeparata.Pressed)
	                        {
	                            FormZoom.Istanza().TopMost = true;
	                            FormZoom.Istanza().Show();
	                            FormZoom.Istanza().IndexFile = _indexSel;
	                            FormZoom.Istanza().Parent = this;
	                            // Starts by assuming track n sits at index n-1. The loop replaces
	                            // that with the index of the trace whose Id matches, which differs
	                            // once checkBox1 has reversed the trace list.
	                            int indic = numTraccia - 1;
	
	                            for (int ints = 0; ints < ClassPub.Progetto.fle[_indexSel].Tracce.Count; ints++)
	                            {
	
	                                if (ClassPub.Progetto.fle[_indexSel].Tracce[ints].Id == numTraccia)
	                                {
	                                    indic = ints;
	                                    break;
	                                }
	
	                            }
	
	                            FormZoom.Istanza().IndexTraccia = indic;
	                            // Centres the zoom window on the time under the cursor.
	                            FormZoom.Istanza().MSCentro = (float)yDataPts;
							}
	                    }
					}
					catch (Exception)
					{
					}
	                    
	                    break;
                
                case EContesto.spostaRette:
					// Uses Group1 of the travel-time chart and the event's coordinates.
					double xDataDromocrone = 0.0D;
	                double yDataDromocrone = 0.0D;
	                c1ChartDromocrone.ChartGroups.Group1.CoordToDataCoord(e.X, e.Y, ref xDataDromocrone, ref yDataDromocrone);
	                if (e.Button == MouseButtons.Left)
	                {
	                    // The break moves only while the left button is held and indexScoppioMouse
	                    // is not -1.
	                    if(indexScoppioMouse > -1 )
	                    {
		                    ClassPub.Progetto.pick[indexScoppioMouse].moveInterruzione(xDataDromocrone);
		                    DisegnaDromocrone();
	                    }
	                }
	              
	                break;
               }	
               // Reached by every path that does not return early; the traces chart is refreshed
               // on each move.
               ribbonLabelDesc.Text = desc;
               c1ChartTracce.Refresh();
		}
		
		/// <summary>
		/// Only index 1 counts as filtered; every other index, including -1 for no selection, does
		/// not.
		/// </summary>
		public bool VisualizzaFiltrate()
		{
			return c1ComboVisTracce.SelectedIndex == 1;
		}

		/// <summary>
		/// Reverses the selected shot's trace list in place, then redraws traces and picks and
		/// rebuilds the grid. It returns early when there are no files or no traces.
		/// </summary>
		private void checkBox1_CheckedChanged(object sender, EventArgs e)
		{
			if (ClassPub.Progetto.fle == null)
			{
				return;
			}
			if (ClassPub.Progetto.fle[_indexSel].Tracce == null)
			{
				return;
			}
			ClassPub.Progetto.fle[_indexSel].Tracce.Reverse();
			DisegnaTracce();
			DisegnaPick();
			ToGrid();

		}
		
		private void nuovoToolStripMenuItem_Click(object sender, EventArgs e)
		{
		
		}

		/// <summary>
		/// Copies the grid's selected cells as text. When FunzioneAbilitata is false it does
		/// nothing, and any clipboard error, such as an empty selection, is ignored.
		/// </summary>
		private void c1Command1_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			if (!ClassRegistrazione.FunzioneAbilitata())
			{
				return;
			}
			
			try
			{
				c1FlexGrid1.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.None;
				Clipboard.SetText(c1FlexGrid1.Selection.Clip);
			}
			catch (Exception)
			{
			}
		}

		public void DisattivaZoomFinestraSeparata()
		{
			ribbonToggleButtonZoomFilestraSeparata.Pressed = false;
		}
		

		
		private void c1Command3_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			// Selects every cell, including header row 0 and column 0.
			c1FlexGrid1.Select(0, 0, c1FlexGrid1.Rows.Count - 1, c1FlexGrid1.Cols.Count - 1);
		}

		/// <summary>
		/// Pastes clipboard lines, with tab-separated values, as picks. A parsed value is divided
		/// by 1000 and written to column 2; a second value overwrites the first, so "5\t12.5"
		/// stores 0.0125. A third value goes to column 3. Each non-empty column 2 cell is then
		/// added as a pick with its row as track and X 0. A parse error stops the paste and writes
		/// the message to the console, and picks already added stay.
		/// </summary>
		private void c1Command2_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			if (!ClassRegistrazione.FunzioneAbilitata())
			{
				 return;
			}
			
			this.c1FlexGrid1.Clear(ClearFlags.Content);
			try
			{
				// Trim removes the trailing newline, so the last line does not become an empty
				// row.
				string[] rows = Clipboard.GetText().Trim().Split('\n');
				this.c1FlexGrid1.Rows.Count = rows.Length + 1;
				this.c1FlexGrid1.Select(0, 0);
				this.c1FlexGrid1.TopRow = 0;
				for (int row = 0; row < rows.Length; row++)
				{
					string[] cols = rows[row].Split('\t');
					if (cols.Length > 0)
					{

						this.c1FlexGrid1[row + 1, 2] = (double.Parse(cols[0])) / 1000.0;
					}

					if (cols.Length > 1)
					{
						this.c1FlexGrid1[row + 1, 2] = (double.Parse(cols[1])) / 1000.0;
					}

					if (cols.Length > 2)
					{
						this.c1FlexGrid1[row + 1, 3] = cols[2];
					}
				}
				for (int iRow = 1; iRow < c1FlexGrid1.Rows.Count; iRow++)
				{
					if (c1FlexGrid1[iRow, 2] != null)
					{
						double t_val, x_val;
						double.TryParse(c1FlexGrid1[iRow, 2].ToString(), out t_val);
						x_val = 0.0;
						ClassPub.Progetto.pick[_indexSel].Add(t_val, iRow, x_val);
					}
				}
				_fileModificato = true;
				// The grid is rebuilt from the project, so the pasted text is replaced by the
				// stored picks.
				this.ToGrid();
				this.DisegnaPick();
			}
			catch (Exception ex)
			{
				Console.WriteLine(ex.Message);
			}
		}

		private void button1_Click(object sender, EventArgs e)
		{
			
		}
		
		
private void button2_Click(object sender, EventArgs e)
{
	
	
}
		
		/// <summary>
		/// Creates one tab per file, named with a number that counts from 1. It then moves
		/// _indexSel back onto the last file when it points past the end. The critical distance
		/// combo is shown only when there are fewer than two files.
		/// </summary>
		private void setupTabControl()
		{	
			// Clearing the tabs changes the selection too: the flag keeps the handlers out of it.
			_saltaEventi = true;
			c1DockingTabScoppi.TabPages.Clear();
			_saltaEventi = false;
			if (ClassPub.Progetto.fle == null)
			{
				return;
			}
			C1DockingTabPage tabPage;
			
			for (int ig = 0; ig < ClassPub.Progetto.fle.Count; ig++)
			{
				tabPage = new C1DockingTabPage();
				
				tabPage.Text = Lr(5041, "Battuta") +" " + (ig + 1).ToString();
				
				_saltaEventi = true; 
				
				c1DockingTabScoppi.TabPages.Add(tabPage);
				
				_saltaEventi = false; 

			}
			if (_indexSel > ClassPub.Progetto.fle.Count - 1)
			{
				// With 3 files and _indexSel at 5, it becomes 2. With no files, it becomes -1.
				_indexSel = ClassPub.Progetto.fle.Count - 1;
			}
			
			ribbonComboBoxCriticalDistance.Visible = (ClassPub.Progetto.fle.Count < 2);
		}

		private void tabControl1_SelectedIndexChanged(object sender, EventArgs e)
		{
		}
		
		/// <summary>
		/// Reads X and Time of every node in every pick twice, once by index and once with foreach,
		/// into locals only.
		/// </summary>
		private void testC()
		{
			for (int iv = 0; iv < ClassPub.Progetto.pick.Count; iv++)
			{
				for (int p = 0; p < ClassPub.Progetto.pick[iv].List.Count; p++)
				{                   
					double t1 = ClassPub.Progetto.pick[iv].List[p].X;
					double t2 = ClassPub.Progetto.pick[iv].List[p].Time;
				}
			}
			foreach (ClassPick item in ClassPub.Progetto.pick)
			{
				foreach (Node item2 in item.List)
				{
					double t1 = item2.X;
					double t2 = item2.Time;
				}
			}
		}

		private void salvaToolStripMenuItem_Click(object sender, EventArgs e)
		{
			save(_fileAperto);
		}
		
		/// <summary>
		/// With unsaved changes, it asks first. Yes saves and stops if the save fails, Cancel
		/// stops, and No goes on without saving. It returns false when no file is chosen or loading
		/// throws. The wait cursor is always turned off in finally. Only on success are the file
		/// name and window title updated.
		/// </summary>
		private bool Open(string fName, string pathBase)
		{
			
			if (_fileModificato)
			{
				DialogResult result = MessageBox.Show(Lr(5050, "Salvare il file prima di continuare?"), Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk);
				if (result == DialogResult.Yes)
				{
					if (!save(_fileAperto))
					{
						return false;
					}
				}
				else if (result == DialogResult.Cancel)
				{
					return false;
				}
			}
			// Nuovo runs before the file dialog, so a cancelled dialog returns false after this
			// reset has already happened.
			Nuovo();
			Application.UseWaitCursor = true;
			if (fName.Length == 0)
			{
				OpenFileDialog dialog = new OpenFileDialog();
				if (pathBase.Length > 0)
				{
					dialog.InitialDirectory = pathBase;
				}
				dialog.Filter = ".rft|*.rft";
				if (dialog.ShowDialog() == DialogResult.OK)
				{
					fName = dialog.FileName;
				}
			}
			Application.DoEvents();
			if (fName.Length == 0)
			{
				Application.UseWaitCursor = false;
				return false;
			}
			try
			{
				ClassPub.Progetto.Open(fName);
				try
				{
					// TMaxTracce is in seconds and the box shows milliseconds. If the value cannot
					// be set, 200 is used.
					ribbonNumericBoxTempoMaxVisualizzazioneTracce.Value = (decimal)(ClassPub.Progetto.TMaxTracce * 1000f);
				}catch(Exception){
					ribbonNumericBoxTempoMaxVisualizzazioneTracce.Value = 200;
				}
				// The flag is raised around these assignments, as in ToGrid, so handlers that
				// check it ignore them.
				_saltaEventi = true;
				ribbonNumericBoxSpessoreMax.Value = (decimal)ClassOpzioniDisegno.Istanza().SpessoreMax;
				ribbonNumericBoxScalaX.Value = (decimal)ClassOpzioniDisegno.Istanza().ScalaX;
				ribbonNumericBoxScalaY.Value = (decimal)ClassOpzioniDisegno.Istanza().ScalaY;
				ribbonNumericBoxXMax.Value = (decimal)ClassPub.Progetto.XMax;
				ribbonNumericBoxXmin.Value = (decimal)ClassPub.Progetto.XMin;
				ribbonTrackBarTrasparenza.Value =ClassPub.Progetto.Trasparenza;
	            ribbonColorPickerSemionda.Color = ClassOpzioniDisegno.Istanza().ColoreSemionda;
	            ribbonColorPickerSemionda.DefaultColor = ClassOpzioniDisegno.Istanza().ColoreSemionda;
				_saltaEventi = false;
				setComboTracce();
				setComboVisOnda();
				AggiornaRecenti(fName);
				_fileModificato = false;
				

				for (int ig = 0; ig < ClassPub.Progetto.pick.Count; ig++)
				{
					// Each loaded pick sets up its breaks before anything is drawn.
					ClassPub.Progetto.pick[ig].setupInterruzioni();
				}
				

				/*
				 * Se posizione sorgente 0 viene calcolata dalla retta di regressione 
				 */
				double[] xp = new double[ClassPub.Progetto.PosizioniXGeofoni.Length];
				double[] zp = new double[ClassPub.Progetto.PosizioniXGeofoni.Length];
				for (int j = 0; j < ClassPub.Progetto.PosizioniXGeofoni.Length; j++)
				{
					xp[j] = ClassPub.Progetto.PosizioniXGeofoni[j];
					zp[j] = ClassPub.Progetto.PosizioniZGeofoni[j];
				}
				// The regression on geophone X and Z is recomputed for each pick with the same
				// data. Only a Z of exactly 0.0 is replaced, rounded to two decimals, so 99.456
				// becomes 99.46.
				for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
				{
					Interpolazione interpolazione = new Interpolazione();
					interpolazione.LinearRegression(xp, zp);
					double zCalcSorg = interpolazione.m * ClassPub.Progetto.pick[i].PosizioneSorgente + interpolazione.q;
					if (ClassPub.Progetto.pick[i].PosizioneSorgenteZ == 0.0)
					{
						ClassPub.Progetto.pick[i].PosizioneSorgenteZ = Math.Round(zCalcSorg, 2);
					}
				}

				CaricaDatiGenerali();
				c1DockingTab1.SelectedIndex = 1;
				c1DockingTabtracceDromocrone.SelectedIndex = 1;
				ribbonToggleButtonShot.Pressed = ClassOpzioniDisegno.Istanza().Shots;
				ribbonToggleButtonDromo.Pressed = ClassOpzioniDisegno.Istanza().Dromocrone;
				if(ClassOpzioniDisegno.Istanza().DromocroneTraslate)
				{
					ribbonToggleButtonDromocrone.Pressed = true;
				}else
				{
					ribbonToggleButtonDromocrone.Pressed = false;
				}
				ribbonCheckBoxDromocroneTraslate.Checked = ClassOpzioniDisegno.Istanza().DromocroneTraslate;
				ribbonToggleButtonVelocita.Pressed = ClassOpzioniDisegno.Istanza().Velocita;
				ribbonNumericBoxAngoloSemicerchio.Value = (decimal)ClassOpzioniDisegno.Istanza().AngoloSemicerchio;
				ribbonNumericBoxAltezzaTesto.Value = (decimal)ClassOpzioniDisegno.Istanza().AltezzaTesto;
				
				_saltaEventi = true;
				ribbonToggleButtonGrigliaTracce.Pressed = ClassPub.Progetto.GrigliaTRacce;
				ribbonToggleButtonGrigliaDromocrone.Pressed = ClassPub.Progetto.GrigliaDromocrone;
				ribbonToggleButtonGrigliaProfilo.Pressed = ClassPub.Progetto.GrigliaProfilo;

				_saltaEventi = false;
				if (ribbonComboBoxBattute.Items.Count > 0)
				{
					ribbonComboBoxBattute.SelectedIndex = 0;
				}

				if (ribbonComboBoxTipoDromocrone.Items.Count > 0)
				{
					ribbonComboBoxTipoDromocrone.SelectedIndex = 0;
				}
				if (ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo == null)
				{
					checkAmplificazioneNull();
				}
				// Set to 0 before setupTabControl, which limits it to the file count, and before
				// the drawing and ToGrid calls that read it.
				_indexSel = 0;
				setupTabControl();
				DisegnaTracce();
				DisegnaPick();
				ToGrid();
				resetComboBattute();
				setMinMax();
				DisegnaDromocrone();
				// VP selects index 0; every other wave type selects 1.
				if (ClassPub.Progetto.TipoOnde == ETipoOnde.VP)
				{
					ribbonComboBoxTipoOnde.SelectedIndex = 0;
				}
				else
				{
					ribbonComboBoxTipoOnde.SelectedIndex = 1;
				}
				for (int ig2 = 0; ig2 < ClassPub.Progetto.pick.Count; ig2++)
				{
					// Shot ids are renumbered 1..n in list order, whatever the file stored.
					ClassPub.Progetto.pick[ig2].ShotID = ig2 + 1;
				}
				if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.CriticalDistance)
				{
					ribbonComboBoxCriticalDistance.SelectedIndex = 1;
				}
				else if (ribbonComboBoxCriticalDistance.Items.Count > 0)
				{
					ribbonComboBoxCriticalDistance.SelectedIndex = 0;
				}
				// The calculation runs only when Diretti is present. A failure is ignored so the
				// file still opens.
				if (ClassPub.Progetto.Diretti != null)
				{
					try
					{
						Calcola();
					}
					catch (Exception)
					{
					}
				}
				// Clearing the history and saving the loaded state means undo cannot go back past
				// the opened project.
				ClassUndoRedo.Clear();
				ClassUndoRedo.SalvaStato();
			}
			catch(Exception)
			{
				return false;
			}
			finally
			{
				Application.UseWaitCursor = false;
			}

			_fileAperto = fName;
			this.Text = Application.ProductName + " - " + ZipName(_fileAperto);
			return true;

		}

		/// <summary>
		/// Shortens a path for the title bar. A path with fewer than three backslash-separated
		/// parts is returned as it is. Otherwise the first two parts, "..." and the last part are
		/// kept: "C:\Dati\Prove\linea1.rft" becomes "C:\Dati\...\linea1.rft".
		/// </summary>
		private string ZipName(string str)
		{
			string[] array = str.Split(new char[]{'\\'});
			if (array.Length < 3)
			{
				return str;
			}
			return array[0] + "\\" + array[1] + "\\...\\" + array[array.Length - 1];
		}

		/// <summary>
		/// Saves to fName, or asks for a name when it is empty. Returns false on cancel or on a
		/// write error, whose message is shown. General data is collected from the controls before
		/// the dialog opens.
		/// </summary>
		private bool save(string fName)
		{
			Application.UseWaitCursor = true;
			SalvaDatiGenerali();
			if (fName.Length == 0)
			{
				SaveFileDialog dialog = new SaveFileDialog();
				dialog.Filter = "File EasyRefract (*.rft)|*.rft";
				if (dialog.ShowDialog() == DialogResult.OK)
				{
					fName = dialog.FileName;
				}
			}
			Application.DoEvents();
			if (fName.Length == 0)
			{
				Application.UseWaitCursor = false;
				return false;
			}
			try
			{
				ClassPub.Progetto.Save(fName);
				// The unsaved-changes flag is cleared only after Save succeeds.
				_fileModificato = false;
				AggiornaRecenti(fName);
			}
			catch (Exception ex)
			{
				Application.UseWaitCursor = false;
				MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error);
				return false;
			}
			Application.UseWaitCursor = false;
			// Remembered so that salvaToolStripMenuItem_Click saves to the same file next time.
			_fileAperto = fName;
			return true;
		}

		private void aproToolStripMenuItem_Click(object sender, EventArgs e)
		{

		}

		private void salvaConNomeToolStripMenuItem_Click(object sender, EventArgs e)
		{
			// An empty name always opens the save dialog, which gives Save As.
			save("");
		}

		private void c1Chart1_Load(object sender, EventArgs e)
		{
			
		}
		
		private void button3_Click(object sender, EventArgs e)
		{
			
		}
		
		/// <summary>
		/// Runs on each tick and sets visibility and enabled state from the selected tabs, the mode
		/// and the project. Tab 0 shows the trace tools, tab 1 the travel-time tools, and undo and
		/// redo are off on tab 2. Any exception is shown in a message box, again on each tick while
		/// it keeps happening.
		/// </summary>
		private void timer1_Tick(object sender, EventArgs e)
		{
			try
			{
				c1CommandImportaTracce.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 0);
				c1CommandAssegna.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				c1CommandSposta.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				c1CommandElimina.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				c1Command10.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				labelStratoIniziale.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				comboBoxStratoIniziale.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				c1ComboVisTracce.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 0);
				c1CommandFiltro.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 0);
				c1CommandRicaricaOriginali.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 0);
				c1Command12.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 0);
				c1Command8.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 0);
				c1Command14.Visible = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				ribbonTabDromocrone.Enabled = (c1DockingTabtracceDromocrone.SelectedIndex == 1);
				ribbonTabTracce.Enabled = (c1DockingTabtracceDromocrone.SelectedIndex == 0);
				// Keeps the secondary Y axis of the traces chart equal to the primary one.
				c1ChartTracce.ChartArea.AxisY2.Min = c1ChartTracce.ChartArea.AxisY.Min;
				c1ChartTracce.ChartArea.AxisY2.Max = c1ChartTracce.ChartArea.AxisY.Max;
				
				// The processing tab needs more than two geophones, plus Intercetta or
				// CriticalDistance processing or direct waves. With two geophones it stays
				// disabled whatever the method.
				c1DockingTab1.TabPages[2].Enabled = ClassPub.Progetto.PosizioniXGeofoni.Length > 2 && (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Intercetta || ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.CriticalDistance || ClassPub.Progetto.Diretti != null);
				ribbonButtonRTF.Enabled = (ClassPub.Progetto.Diretti!=null);

				if (!c1DockingTab1.TabPages[2].Enabled)
				{
					c1DockingTab1.TabPages[2].ToolTipText = Lr(5051, "Per eseguire l'elaborazione è necessiaro associare gli arrivi ai rifrattori e calcolare le dromocrone traslate.");
				}
				ribbonTabDisegno.Visible = ((c1DockingTab1.SelectedIndex == 2) && (c1DockingTabTvTg.SelectedIndex == 2));
				ribbonButtonEsportaDXF.Enabled = ((c1DockingTab1.SelectedIndex == 2) && (c1DockingTabTvTg.SelectedIndex == 2));
				ribbonButtonTrasporta.Enabled = (_contesto == EContesto.inserisciRette || _contesto == EContesto.spostaRette || _contesto == EContesto.eliminaRette) && (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM || ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Reciproco);
				ribbonButtonEsportaAltriSoftware.Enabled = c1DockingTab1.TabPages[2].Enabled;
				ribbonButtonEsporta.Enabled = c1DockingTab1.TabPages[2].Enabled;
				c1DockingTabTvTg.TabPages[3].Enabled = ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Reciproco || ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM;
				checkBoxAmplificazioneUnica.Enabled = true;
				checkBoxTroncaTracce.Enabled = true;
				ribbonButtonAnnulla.Enabled = ClassUndoRedo.CanUndo() && !(c1DockingTab1.SelectedIndex == 2);
				ribbonButtonRipristina.Enabled = ClassUndoRedo.CanRedo() && !(c1DockingTab1.SelectedIndex == 2);
				// In normal mode the method returns here, so the Pressed states below keep their
				// last values.
				if (_contesto == EContesto.normale)
				{
					return;
				}
				switch (_contesto)
				{
					case EContesto.inserisciRette:
						break;
					case EContesto.spostaRette:
						break;
					case EContesto.eliminaRette:
						break;
				}
				c1CommandAssegna.Pressed = (_contesto == EContesto.inserisciRette);
				c1CommandSposta.Pressed = (_contesto == EContesto.spostaRette);
				c1CommandElimina.Pressed = (_contesto == EContesto.eliminaRette);
				c1CommandAssegna2.Pressed = (_contesto == EContesto.inserisciRette);
				c1CommandSposta2.Pressed = (_contesto == EContesto.spostaRette);
				c1CommandElimina2.Pressed = (_contesto == EContesto.eliminaRette);
			}
			catch (Exception exc)
			{
				MessageBox.Show(exc.Message);
			}
		}

		private void button5_Click(object sender, EventArgs e)
		{
			foreach (ClassPick item in ClassPub.Progetto.pick)
			{
			}
		}

		/// <summary>
		/// Ignores changes made from code while _saltaEventi is set. Otherwise it saves only the
		/// shot fields (-1 skips the grid row) and redraws the travel-time curves.
		/// </summary>
		private void comboBoxStratoIniziale_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (_saltaEventi)
			{
				return;
			}
			SalvaDatiScoppio(-1);
			DisegnaDromocrone();
		}
		
		private void gRMToolStripMenuItem_Click(object sender, EventArgs e)
		{

		}
		
		/// <summary>
		/// Imports traces into the selected file. It then resets and rebuilds the trace parameters,
		/// combo, gain and drawing before the grid, and marks the project as changed. When
		/// FunzioneAbilitata is false it does nothing.
		/// </summary>
		private void c1Command5_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			if (!ClassRegistrazione.FunzioneAbilitata())
			{
				return;
			}
			ClassSeg2 classSeg2 = ClassPub.Progetto.fle[_indexSel];
			importaTracce(ref classSeg2);
			// importaTracce takes the object by ref, so the write-back stores whatever object it
			// left in classSeg2.
			ClassPub.Progetto.fle[_indexSel] = classSeg2;
			ClassPub.Progetto.ResetTracce();
			ImpostaParametriTracce();
			setComboTracce();
			SetupAmplificazione();
			DisegnaTracce();
			CaricaAmplificazioniTracce();
			ToGrid();
			_fileModificato = true;
		}

		
		
		private void button6_Click(object sender, EventArgs e)
		{
			
		}
		#endregion 
	}
}
