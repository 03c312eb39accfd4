/*
 * Handles the main form's shot and geophone commands and builds the results shown when the third
 * tab of c1DockingTab1 is opened. Adding or removing a shot changes fle, fleVs2 and pick together,
 * so that one index names the same shot in all three lists and in the shot tabs. On the results
 * tab the processing type chosen in the project picks which calculation runs. A successful run
 * fills c1FlexGridRis with cumulative depths and c1FlexGridModuli with elastic moduli, both read
 * from ClassPub.Progetto.stratiGRM. disegnaBloccoTesto writes the project's text block into the
 * drawing control.
 */
using System;
using System.Linq;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using Dormeto.Report;
using Dormeto.Translation;
using System.Collections.Generic;
using Dormeto;

namespace EasyRefract
{
	public partial class MDI : C1.Win.C1Ribbon.C1RibbonForm
	{
		#region Metodi di impostazioni di questa finestra

		/// <summary>
		/// Metodo per attivare la finestra per impostare le posizioni dei geofoni
		/// </summary>
		private void setPosizioneGeofoni()
		{
			// The geophone dialog is modal, so the redraws and refreshes below run only after it
			// closes. The file is then marked modified even if nothing was changed.
			Form formGeofoni = new FormPosizioneGeofoni();
			formGeofoni.StartPosition = FormStartPosition.CenterScreen;
			formGeofoni.ShowDialog();

			// Traces and picks are redrawn only when _contesto is EContesto.nessuno; in any other
			// context they are left as drawn.
			if (_contesto == EContesto.nessuno)
			{
				DisegnaTracce();
				DisegnaPick();
			}
			setComboTracce();
			ToGrid();
			_fileModificato = true;
		}
		private void ribbonButtonOpzioniScoppi_Click(object sender, System.EventArgs e)
		{
			Form frm = new FormOpzioniScoppi();
			frm.StartPosition = FormStartPosition.CenterScreen;
			frm.ShowDialog();
		}
		private void c1CommandAdd_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			// In the BASIC version, adding a third shot is refused: with two shots in fle the
			// message is shown and nothing is added, while with one shot the add goes ahead.
			if (ClassRegistrazione.VersionWP() == ClassRegistrazione.EVersion.BASIC && ClassPub.Progetto.fle.Count == 2)
			{
				System.Windows.Forms.MessageBox.Show(ClassTranslate.Translate().Lr(5129, "La versione BASIC dell'applicazione non consente l'elaborazione col metodo G.R.M."), System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
				return;
			}
			// The three lists grow together so an index stays aligned across fle, fleVs2 and pick.
			// setupTabControl then rebuilds the tabs, and the last one, the new shot, is selected.
			ClassPub.Progetto.fle.Add(new FileStandard.SEG2.ClassSeg2());
			ClassPub.Progetto.fleVs2.Add(new FileStandard.SEG2.ClassSeg2());
			ClassPub.Progetto.pick.Add(new ClassPick());
			setupTabControl();
			c1DockingTabScoppi.SelectedIndex = c1DockingTabScoppi.TabPages.Count - 1;

			// The undo state is saved after the lists change, so an undo returns to the state
			// before the add.
			ClassUndoRedo.SalvaStato();
			ToGrid();
		}

		private void c1CommandRemove_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			// At least one shot always remains: with one shot, or none, the command does nothing.
			if (ClassPub.Progetto.fle.Count <= 1)
			{
				return;
			}
			int index = c1DockingTabScoppi.SelectedIndex;
			// Removal works by tab index, assuming the tabs match the list order. fleVs2 is
			// shortened with the other lists.
			ClassPub.Progetto.fle.Remove(ClassPub.Progetto.fle[index]);
			ClassPub.Progetto.fleVs2.RemoveAt(index);
			ClassPub.Progetto.pick.Remove(ClassPub.Progetto.pick[index]);
			// The tabs are rebuilt from the shortened lists, which moves the selection off the
			// removed index.
			setupTabControl();
			ToGrid();
			ClassUndoRedo.SalvaStato();
		}

		private void c1CommandImportaTracce_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
		}

		private void c1CommandAssegna_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			// Each click flips the pressed state. Only pressing sets the line-insert context;
			// releasing leaves _contesto as it was. The two handlers below work the same way.
			c1CommandAssegna.Pressed = !c1CommandAssegna.Pressed;
			if (c1CommandAssegna.Pressed)
				_contesto = MDI.EContesto.inserisciRette;
		}

		private void c1CommandSposta_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			c1CommandSposta.Pressed = !c1CommandSposta.Pressed;
			if (c1CommandSposta.Pressed)
				_contesto = MDI.EContesto.spostaRette;
		}

		private void c1CommandElimina_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
		{
			c1CommandElimina.Pressed = !c1CommandElimina.Pressed;
			if (c1CommandElimina.Pressed)
				_contesto = MDI.EContesto.eliminaRette;
		}
		private void ribbonComboBoxBattute_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Combo entry 0 maps to no tab, and entry k selects shot tab k-1, e.g. entry 3 selects
			// tab 2. The travel-time curves are redrawn in every case.
			if (ribbonComboBoxBattute.SelectedIndex > 0)
			{
				c1DockingTabScoppi.SelectedIndex = ribbonComboBoxBattute.SelectedIndex - 1;
			}
			DisegnaDromocrone();
			c1ChartDromocrone.Refresh();
		}
		private void ribbonComboBoxTipoDromocrone_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			DisegnaDromocrone();
			c1ChartDromocrone.Refresh();
		}
		#endregion

		private void c1DockingTab1_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			try
			{
				// Only tab index 2 computes anything. Indexes 0 and 1 exit at once. Any exception
				// inside the try is shown as an error message box.
				switch (c1DockingTab1.SelectedIndex)
				{
					case 2:
						// Both grids are cleared first, so they stay empty when the method leaves
						// early because there are fewer than two geophones.
						c1FlexGridRis.Clear(C1.Win.C1FlexGrid.ClearFlags.All);
						c1FlexGridModuli.Clear(C1.Win.C1FlexGrid.ClearFlags.All);
						double[] pos = ClassPub.Progetto.PosizioniXGeofoni;
						// Two positions are needed because the spacing is taken as pos[1] -
						// pos[0].
						if (pos.Length < 2)
						{
							break;
						}
						if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM
							|| ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Reciproco)
						{
							// Reciprocal mode disables the XY controls and both function pages and
							// selects page 2 of c1DockingTabTvTg; GRM mode enables them again.
							if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Reciproco)
							{
								numericUpDownXYVel.Enabled = false;
								c1ButtonXY.Enabled = false;
								c1DockingTabPageFunzVel.Enabled = false;
								c1DockingTabPageFunzTP.Enabled = false;
								c1DockingTabTvTg.SelectedIndex = 2;
							}
							else
							{
								numericUpDownXYVel.Enabled = true;
								c1ButtonXY.Enabled = true;
								c1DockingTabPageFunzVel.Enabled = true;
								c1DockingTabPageFunzTP.Enabled = true;
							}

							TrasportaDromocrone(); // aggiusta le posizioni di fle in funzione di xy
							double dSpaziaturaGeofoni = pos[1] - pos[0];
							numericUpDownXYVel.Minimum = 0;
							// The upper bound on XY is half the geophone count, using integer
							// division, times the spacing. For example, 25 geophones 5 m apart
							// give 12 * 5 = 60, with a step of 5.
							numericUpDownXYVel.Maximum = (decimal)((ClassPub.Progetto.PosizioniXGeofoni.Length / 2) * dSpaziaturaGeofoni);
							numericUpDownXYVel.Increment = (decimal)dSpaziaturaGeofoni;
							// Calcola runs only when CheckCorrettzzaInput passes. Otherwise the
							// message asks for the same number of layers on the direct and reverse
							// curves.
							if (!CheckCorrettzzaInput())
							{
								System.Windows.Forms.MessageBox.Show(Lr(5062, "L'input dei dati non è corretto.") + " " + Lr(5063, "Verificare che sia stato definito lo stesso numero di strati per le dromocrone dirette e inverse."), System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
							}
							else
							{
								Calcola();
							}

						}
						else if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Intercetta)
						{
							numericUpDownXYVel.Enabled = false;
							c1ButtonXY.Enabled = false;
							c1DockingTabPageFunzVel.Enabled = false;
							c1DockingTabPageFunzTP.Enabled = false;
							c1DockingTabTvTg.SelectedIndex = 2;
							// CalcolaIntercetta(0) reports whether the curves were assigned in a
							// usable way; only then are the results grid and section refreshed.
							if (CalcolaIntercetta(0))
							{
								// le dromocrone sono state assegnate correttamente
								ToGridRis();
								disegnaSezione();
							}
							else
							{
								System.Windows.Forms.MessageBox.Show(Lr(5062, "L'input dei dati non è corretto.") + " " + Lr(5064, "Controllare l'assegnazione delle dromocrone."), System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
							}
						}
						else if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.CriticalDistance)
						{
							numericUpDownXYVel.Enabled = false;
							c1ButtonXY.Enabled = false;
							c1DockingTabPageFunzVel.Enabled = false;
							c1DockingTabPageFunzTP.Enabled = false;
							c1DockingTabTvTg.SelectedIndex = 2;
							// Same flow as the intercept branch, using the critical-distance
							// calculation.
							if (CalcolaCriticalDistance(0))
							{
								// le dromocrone sono state assegnate correttamente
								ToGridRis();
								disegnaSezione();
							}
							else
							{
								System.Windows.Forms.MessageBox.Show(Lr(5062, "L'input dei dati non è corretto.") + " " + Lr(5064, "Controllare l'assegnazione delle dromocrone."), System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
							}
						}
						break;
					case 0:
						{
							break;
						}
					case 1:
						{
							break;
						}
				}
			}
			catch (Exception err)
			{
				System.Windows.Forms.MessageBox.Show(err.Message, System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
			}
		}
		/// <summary>
		/// Computes layer depths at the positions returned by find_ZjG and stores them in
		/// stratiGRM, then redraws the section.
		/// </summary>
		void funzione_Z(ENomeStrato iStrato)
		{
			double[] Xsorg = ClassPub.Progetto.PosizioniXGeofoni;
			double dSpaziaturaGeofoni = Xsorg[1] - Xsorg[0];
			Sismica_a_rifrazione.Funzioni funz = new Sismica_a_rifrazione.Funzioni(ref Xsorg, ClassPub.Progetto.Diretti, ClassPub.Progetto.Inversi, ClassPub.Progetto.ArrivoSorgenteSinistra, ClassPub.Progetto.ArrivoSorgenteDestra);
			// Zg has six slots indexed by ENomeStrato cast to int; find_ZjG fills it by ref and
			// returns the positions in Xg.
			double[][] Zg = new double[6][];
			double[] Xg;
            double XY = ClassPub.Progetto.XY;
            funz.find_ZjG(XY, ClassPub.Progetto.VelocitaPrimoStrato, ref Zg, out Xg);
			double[] ZgCumulativo = new double[Xsorg.Length];
			for (ENomeStrato iStr = ENomeStrato.Str2; iStr <= ENomeStrato.Strato6; iStr++)
			{
				// Xg is assigned to every layer from Str2 to Strato6, but a layer gets StratoID
				// and a copy of its depths only when its array exists and has a positive maximum.
				ClassPub.Progetto.stratiGRM[(int)iStr].Xg = Xg;
				if (Zg[(int)iStr] != null && Zg[(int)iStr].Max() > 0)
				{
					ClassPub.Progetto.stratiGRM[(int)iStr].StratoID = iStr;
					ClassPub.Progetto.stratiGRM[(int)iStr].Zg = Zg[(int)iStr].ToArray();
					ClassPub.Progetto.stratiGRM[(int)iStr].Xg = Xg;

					for (int i = 0; i < Xg.Length; i++)
					{
						ZgCumulativo[i] += Zg[(int)iStr][i];
					}
				}
			}
			disegnaSezione();
		}

		private void ToGridRis()
		{
			// ZgCumulativo sums layer thicknesses position by position, so each cell shows depth
			// to that layer's base. For example, thicknesses 3.0 and 4.5 at one position show 3.0
			// and 7.5.
			double[] ZgCumulativo = new double[ClassPub.Progetto.PosizioniXGeofoni.Length];

			ENomeStrato iStratoProfondo = ClassPub.Progetto.GetStratoProfondo();
			// Positions come from the deepest layer. Any exception while sizing the rows, which
			// uses Xg.Length, makes the method return with the grid left cleared.
			double[] Xg = ClassPub.Progetto.stratiGRM[(int)iStratoProfondo].Xg;
			c1FlexGridRis.Clear(C1.Win.C1FlexGrid.ClearFlags.All);
			try
			{
				// Layout is row 0 for headers, one row per position, then velocity, description
				// and colour/texture rows.
				c1FlexGridRis.Rows.Count = Xg.Length + 4; // + 2 righe per velocità e descrizione e 1 per testo G= xx [m]
			}
			catch (Exception)
			{
				return;
			}
			// The second-to-last row, the description row, is made taller.
			c1FlexGridRis.Rows[c1FlexGridRis.Rows.Count - 2].Height = 50;

			// Column 0 holds the labels, and each layer up to the deepest has its own column.
			c1FlexGridRis.Cols.Count = (int)iStratoProfondo + 1;
			double dVelocitaPrimoStrato = ClassPub.Progetto.VelocitaPrimoStrato;
			for (int i = 0; i < (int)iStratoProfondo; i++)
			{
				c1FlexGridRis[0, i + 1] = Lr(5045, "Strato") + " n. " + (i + 1).ToString();
			}
			int n = 0;
			int x = 0;
			x = 0;
			// After this loop x equals Xg.Length, so x+1, x+2 and x+3 address the velocity,
			// description and colour rows.
			for (; x < Xg.Length; x++)
			{
				c1FlexGridRis[x + 1, n] = "G= " + Xg[x].ToString("0.0") + " [m]";
			}
			c1FlexGridRis[x + 1, n] = Lr(2562, "Velocità") + " [m/sec]";
			c1FlexGridRis[x + 2, n] = Lr(2715, "Descrizione");
			c1FlexGridRis[x + 3, n] = Lr(5046, "Colore/Texture");

			n++;
			// The array is grown to seven entries because the loop below reads index Strato6 + 1.
			// Existing references are copied, and the new last slot gets a fresh ClassStratiGRM.
			if (ClassPub.Progetto.stratiGRM.Length < 7)
			{
				ClassStratiGRM[] newStr = new ClassStratiGRM[7];
				Array.Copy(ClassPub.Progetto.stratiGRM, newStr, ClassPub.Progetto.stratiGRM.Length);
				ClassPub.Progetto.stratiGRM = newStr;
				ClassPub.Progetto.stratiGRM[ClassPub.Progetto.stratiGRM.Length - 1] = new ClassStratiGRM();

			}
			// Column n advances once per iteration, whether or not the layer has depths.
			for (ENomeStrato iStr = ENomeStrato.Str2; (int)iStr <= (int)ENomeStrato.Strato6 + 1; iStr++)
			{

				double[] ZgT = ClassPub.Progetto.stratiGRM[(int)iStr].Zg;
				if (ZgT != null && ZgT.Max() > 0)
				{
					x = 0;
					for (; x < Xg.Length; x++)
					{
						ZgCumulativo[x] += ZgT[x];
						c1FlexGridRis[x + 1, n] = ZgCumulativo[x].ToString("0.0");
					}
					// The velocity shown is the carried value. Column 1 gets VelocitaPrimoStrato,
					// and after that each column shows the Vn of the entry handled one iteration
					// earlier.
					c1FlexGridRis[x + 1, n] = dVelocitaPrimoStrato.ToString("0.0");
					dVelocitaPrimoStrato = ClassPub.Progetto.stratiGRM[(int)iStr].Vn;
				}
				else
				{
					// Layers without positive depths show "--". Like the writes below, this is
					// skipped once n passes the last column.
					if (n < c1FlexGridRis.Cols.Count)
					{
						{
							x = 0;
							for (; x < Xg.Length; x++)
							{
								c1FlexGridRis[x + 1, n] = "--";
							}
							c1FlexGridRis[x + 1, n] = dVelocitaPrimoStrato.ToString("0.0");
							dVelocitaPrimoStrato = ClassPub.Progetto.stratiGRM[(int)iStr].Vn;
						}
					}

				}
				if (n < c1FlexGridRis.Cols.Count)
				{
					c1FlexGridRis[x + 2, n] = ClassPub.Progetto.stratiGRM[(int)iStr].Descrizione;
				}
				if (n < c1FlexGridRis.Cols.Count)
				{
					// The colour/texture cell reuses its style or adds one named after the column.
					// ColoreTexture 0 sets a back colour, and any other value places the Retino
					// image.
					C1.Win.C1FlexGrid.CellStyle just1 = c1FlexGridRis.GetCellStyle(c1FlexGridRis.Rows.Count - 1, n);
					if (just1 == null)
					{
						just1 = c1FlexGridRis.Styles.Add(n.ToString());
					}
					if (ClassPub.Progetto.stratiGRM[(int)iStr].ColoreTexture == 0)
					{
						just1.BackColor = ClassPub.Progetto.stratiGRM[(int)iStr].Colore;
					}
					else
					{
						c1FlexGridRis.SetCellImage(c1FlexGridRis.Rows.Count - 1, n, ClassPub.Progetto.stratiGRM[(int)iStr].Retino);
					}
					c1FlexGridRis.SetCellStyle(c1FlexGridRis.Rows.Count - 1, n, just1);
				}
				n++;
			}

			c1FlexGridModuli.Clear(C1.Win.C1FlexGrid.ClearFlags.All);
			// Nine rows: a header row plus eight property rows, labelled in column 0.
			c1FlexGridModuli.Rows.Count = 9 ;
			c1FlexGridModuli.Cols.Count = (int)iStratoProfondo + 1;
			dVelocitaPrimoStrato = ClassPub.Progetto.VelocitaPrimoStrato;
			for (int i = 0; i < (int)iStratoProfondo; i++)
			{
				c1FlexGridModuli[0, i + 1] = Lr(5045, "Strato") + " n. " + (i + 1).ToString();
			}
			n = 0;
			x = 0;
			C1.Win.C1FlexGrid.CellStyle styleNormale = c1FlexGridModuli.Styles["normal"];
			C1.Win.C1FlexGrid.CellStyle styleColoritura = c1FlexGridModuli.Styles["fixed_"];
			if (styleNormale == null)
			{
				styleNormale = c1FlexGridModuli.Styles.Add("normal");
			}
			if (styleColoritura == null)
			{
				styleColoritura = c1FlexGridModuli.Styles.Add("fixed_");
			}
			// The grey "fixed_" style marks derived values; "normal" marks a density taken from
			// the layer as stored.
			styleColoritura.BackColor = Color.FromArgb(215, 215, 215);

			c1FlexGridModuli[1, n] = Lr(1711, "Coeff. Poisson");
			c1FlexGridModuli[2, n] = Lr(5047, "Densità") + " [kg/m³]";
			c1FlexGridModuli[3, n] = "Vp [m/s]";
			c1FlexGridModuli[4, n] = "Vs [m/s]";
			c1FlexGridModuli[5, n] = "G0 [MPa]";
			c1FlexGridModuli[6, n] = "Ed [MPa]";
			c1FlexGridModuli[7, n] = "M0 [MPa]";
			c1FlexGridModuli[8, n] = "Ey [MPa]";
			n++;
			dVelocitaPrimoStrato = ClassPub.Progetto.VelocitaPrimoStrato;
			for (ENomeStrato iStr = ENomeStrato.Str2; iStr <= ENomeStrato.Strato6; iStr=(ENomeStrato)(((int)iStr)+1))
			{
				if (n < c1FlexGridModuli.Cols.Count)
				{
					c1FlexGridModuli[1, n] = ClassPub.Progetto.stratiGRM[(int)iStr].Poisson.ToString("0.00");
					if (ClassPub.Progetto.StimaDensitaAutomatica)
					{
						c1FlexGridModuli[2, n] = ClassPub.Progetto.stratiGRM[(int)iStr].DensitaAutomatica(dVelocitaPrimoStrato).ToString("0.00");
						c1FlexGridModuli.SetCellStyle(2, n, styleColoritura);
					}
					else
					{
						c1FlexGridModuli[2, n] = ClassPub.Progetto.stratiGRM[(int)iStr].Densita.ToString("0.00");
						c1FlexGridModuli.SetCellStyle(2, n, styleNormale);
					}
					// The same density shown in row 2 is the one fed into every modulus below.
					double dDensita = ClassPub.Progetto.StimaDensitaAutomatica ? ClassPub.Progetto.stratiGRM[(int)iStr].DensitaAutomatica(dVelocitaPrimoStrato) : ClassPub.Progetto.stratiGRM[(int)iStr].Densita;
					double Vp, Vs;
					// The layer velocity is treated as Vp for P waves. Otherwise it is
					// treated as Vs, and the other wave speed is derived through the Poisson
					// ratio.
					if (ClassPub.Progetto.TipoOnde == ETipoOnde.VP)
					{
						// For P waves the carried velocity is Vp and Vs is derived from it using
						// the layer's Poisson ratio; for other wave types the roles swap.
						Vp = dVelocitaPrimoStrato;
						Vs = ClassPub.Progetto.ParametriTerreno.Vs(dVelocitaPrimoStrato, ClassPub.Progetto.stratiGRM[(int)iStr].Poisson);
					}
					else
					{
						Vs = dVelocitaPrimoStrato;
						Vp = ClassPub.Progetto.ParametriTerreno.Vp(dVelocitaPrimoStrato, ClassPub.Progetto.stratiGRM[(int)iStr].Poisson);
					}
					c1FlexGridModuli[3, n] = Vp.ToString("0.00");
					c1FlexGridModuli.SetCellStyle(3, n, styleColoritura);
					// The moduli are written back into stratiGRM, so this method also updates
					// project data, not only the display.
					ClassPub.Progetto.stratiGRM[(int)iStr].Vs = Vs;
					ClassPub.Progetto.stratiGRM[(int)iStr].G0 = ClassPub.Progetto.ParametriTerreno.ModuloDeformazioneTaglio(dDensita, 
						ClassPub.Progetto.stratiGRM[(int)iStr].Vs);
					ClassPub.Progetto.stratiGRM[(int)iStr].Ed = ClassPub.Progetto.ParametriTerreno.ModuloEdometrico(dDensita, 
						Vp);
					ClassPub.Progetto.stratiGRM[(int)iStr].M0 = ClassPub.Progetto.ParametriTerreno.ModuloCompressibilitaVolumetrica(dDensita, 
						ClassPub.Progetto.stratiGRM[(int)iStr].Vs ,Vp);
					ClassPub.Progetto.stratiGRM[(int)iStr].Ey = ClassPub.Progetto.ParametriTerreno.ModuloYoung(dDensita, 
						ClassPub.Progetto.stratiGRM[(int)iStr].Vs, Vp);

					c1FlexGridModuli[4, n] = ClassPub.Progetto.stratiGRM[(int)iStr].Vs.ToString("0.00");
					c1FlexGridModuli.SetCellStyle(4, n, styleColoritura);
					// The stored moduli are divided by 1000 before display.
					c1FlexGridModuli[5, n] = (ClassPub.Progetto.stratiGRM[(int)iStr].G0 / 1000).ToString("0.00");
					c1FlexGridModuli.SetCellStyle(5, n, styleColoritura);
					c1FlexGridModuli[6, n] = (ClassPub.Progetto.stratiGRM[(int)iStr].Ed / 1000).ToString("0.00");
					c1FlexGridModuli.SetCellStyle(6, n, styleColoritura);
					c1FlexGridModuli[7, n] = (ClassPub.Progetto.stratiGRM[(int)iStr].M0 / 1000).ToString("0.00");
					c1FlexGridModuli.SetCellStyle(7, n, styleColoritura);
					c1FlexGridModuli[8, n] = (ClassPub.Progetto.stratiGRM[(int)iStr].Ey / 1000).ToString("0.00");
					c1FlexGridModuli.SetCellStyle(8, n, styleColoritura);

					// Advances the carried velocity so the next column is computed with this
					// entry's Vn.
					dVelocitaPrimoStrato = ClassPub.Progetto.stratiGRM[(int)iStr].Vn;
				}
				n++;
			}

		}

		/// <summary>
		/// Draws the project text block at the drawing's top-left corner (MinX, Maxy), sized from
		/// its widest line and its line count.
		/// </summary>
		private void disegnaBloccoTesto()
		{
			BloccoTesto blocco = ClassPub.Progetto.BloccoTesto;
			if (blocco.Testo == null) { return; }
			string[] strRighe = blocco.Testo.Split('\n');
			float L = 0;
			foreach (String r in strRighe)
			{
				float lr = (float)userControl11.axVDPro1.ActiveDocument.TextWidth(r, blocco.HTesto);
				if (lr > L) L = lr;
			}
			float h = userControl11.axVDPro1.ActiveDocument.TextHeight(blocco.HTesto);
			// Worked example: 3 lines of height 2 give hTot 6, so the rectangle runs from y1+8 at
			// the top to y1+2 at the bottom.
			float hTot = h* strRighe.Length;

			float x1 = (float)ClassOpzioniDisegno.Istanza().MinX;
			float y1 = (float)ClassOpzioniDisegno.Istanza().Maxy;
			// The current default font size is saved here and restored after printing, so later
			// drawing keeps its previous font height.
			float h2 = userControl11.axVDPro1.ActiveDocument.FontDefault.Size;
			userControl11.axVDPro1.ActiveDocument.ChangeDefaultFont(userControl11.axVDPro1.ActiveDocument.FontDefault.Name, (float)blocco.HTesto, blocco.HTesto, false, false);
			userControl11.axVDPro1.ActiveDocument.dwPrintToRect(blocco.Testo.Replace("\n", System.Environment.NewLine),
				 x1, y1 + hTot + h,
				 x1 + L, y1 + h,
				 userControl11.axVDPro1.ActiveDocument.FontDefault,
				 userControl11.axVDPro1.ActiveDocument.ForeColor, 0,
				  0); //0=MTEXT_ATTACHMENTPOINT_TOPLEFT
			userControl11.axVDPro1.ActiveDocument.ChangeDefaultFont(userControl11.axVDPro1.ActiveDocument.FontDefault.Name, h2, h2, false, false);
		}
	}
}
