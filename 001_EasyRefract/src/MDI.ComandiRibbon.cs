/*
 * Handles the ribbon, grid, context menu and panel events of the main MDI form. Handlers write the
 * user's choice into shared state: either the ClassPub.Progetto project (trace sets fle,
 * fleFiltrate and fleVs2, picks, geophone positions, layers) or the drawing options from
 * ClassOpzioniDisegno.Istanza(). Each then calls the matching redraw (DisegnaTracce, DisegnaPick,
 * DisegnaDromocrone, disegnaSezione, ridisegna) or grid refresh (ToGrid, ToGridRis). _indexSel
 * picks the shot that trace-level handlers work on. Several handlers return early while
 * _saltaEventi is set, and trace imports mark the file modified and save an undo state through
 * ClassUndoRedo. Two exports write the picks to text files, one tab-separated and one
 * semicolon-separated with station numbers.
 */
using C1.Win.C1Chart;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using C1.Win.C1SuperTooltip;
using Data_Analysis;
using Dormeto.Translation;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Web;
using System.Windows.Forms;

namespace EasyRefract
{
    public partial class MDI : C1RibbonForm
    {
        #region tracce
        /// <summary>
        /// Toggling single amplification only changes which trace controls are enabled; the stored
        /// values stay as they are until a numeric box is edited.
        /// </summary>
        private void checkBoxAmplificazioneUnica_CheckedChanged(object sender, EventArgs e)
        {
            AbilitaDisabilitaControlliTracce();
        }

        /// <summary>
        /// The panel holds controls in pairs built by CaricaAmplificazioniTracce: a label at an
        /// even index and its numeric box at the next odd index, so indices 0 and 1 belong to the
        /// first trace. With single amplification on, every control from index 2 on is disabled,
        /// leaving only the first trace's box editable, and it sets all traces.
        /// </summary>
        private void AbilitaDisabilitaControlliTracce()
        {
            // With two or fewer controls there is at most one trace, so there is nothing to
            // toggle.
            if (flowLayoutPanel1.Controls.Count <= 2)
                return;
            if (checkBoxAmplificazioneUnica.Checked)
            {
                for (int k = 2; k < flowLayoutPanel1.Controls.Count; k++)
                    flowLayoutPanel1.Controls[k].Enabled = false;
            }
            else
            {
                for (int k = 2; k < flowLayoutPanel1.Controls.Count; k++)
                    flowLayoutPanel1.Controls[k].Enabled = true;
            }
            // Runs after the branch above, so in the BASIC version it overrides that state and
            // disables everything from index 1 on, including the first box; only the first label
            // stays enabled.
            if (ClassRegistrazione.VersionWP(-1) == ClassRegistrazione.EVersion.BASIC)
            {
                for (int k = 1; k < flowLayoutPanel1.Controls.Count; k++)
                    flowLayoutPanel1.Controls[k].Enabled = false;
            }
        }

        /// <summary>
        /// Rebuilds the panel from scratch for the shot at _indexSel, with one label and one
        /// numeric box per value in that shot's amplification array, then reapplies the enabled
        /// rules. The panel stays empty when no array exists or the shot index is past its end.
        /// </summary>
        private void CaricaAmplificazioniTracce()
        {
            flowLayoutPanel1.Controls.Clear();
            // Default non c'è nessun moltiplicatore presente
            if (ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo == null)
                return;
            if (_indexSel >= ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo.Length)
                return;
            double[] vect = ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel];
            for (int k = 0; k < vect.Length; k++)
            {
                Label l = new Label();
                l.Name = "mylbl" + k;
                l.Text = Lr(2524, "Traccia") + " ";
                // Trace numbers 1 to 10, where k is below 10, get one extra space before the
                // number.
                if (k < 10)
                    l.Text += " ";
                l.Text += (k + 1).ToString();
                l.Margin = new System.Windows.Forms.Padding(3, 8, 3, 0);
                l.Width = 60;
                flowLayoutPanel1.Controls.Add(l);
                flowLayoutPanel1.SetFlowBreak(l, false);
                System.Windows.Forms.NumericUpDown nud = new System.Windows.Forms.NumericUpDown();
                nud.Name = "mynum" + k;
                // decimal(1,0,0,false,2) is 1 scaled by 10^-2, so the box ranges from 0.01 to 100
                // and the increment below, scaled by 10^-1, is 0.1.
                nud.Minimum = new decimal(1, 0, 0, false, 2);
                nud.Maximum = 100;
                nud.Increment = new decimal(1, 0, 0, false, 1);
                // The stored value must lie between 0.01 and 100, since NumericUpDown.Value throws
                // ArgumentOutOfRangeException outside its range.
                nud.Value = (decimal)vect[k];
                nud.Width = 50;
                nud.ValueChanged += nud_ValueChanged;
                // Tag holds the trace index k, which nud_ValueChanged uses to find the array slot
                // to write.
                nud.Tag = k;
                nud.DecimalPlaces = 1;
                nud.TextAlign = HorizontalAlignment.Right;
                flowLayoutPanel1.Controls.Add(nud);
                // The flow break after each box places every label and box pair on its own row.
                flowLayoutPanel1.SetFlowBreak(nud, true);
            }
            AbilitaDisabilitaControlliTracce();
        }
        /// <summary>
        /// Writes the edited value into the amplification array of shot _indexSel, then redraws
        /// traces and then picks.
        /// </summary>
        private void nud_ValueChanged(object sender, EventArgs e)
        {
            int ind = (int)((System.Windows.Forms.NumericUpDown)sender).Tag;
            // In single amplification mode the value goes to every trace of the shot and every
            // numeric box in the panel is set to it. Each box whose value actually changes raises
            // this handler again with the same value.
            if (checkBoxAmplificazioneUnica.Checked)
            {
                for (int kj = 0; kj < ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel].Length; kj++)
                    ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel][kj] = (double)((System.Windows.Forms.NumericUpDown)sender).Value;
                for (int kj = 0; kj < flowLayoutPanel1.Controls.Count; kj++)
                {
                    // The exact type comparison selects the numeric boxes and skips the labels
                    // between them.
                    if (flowLayoutPanel1.Controls[kj].GetType() == typeof(System.Windows.Forms.NumericUpDown))
                        ((System.Windows.Forms.NumericUpDown)flowLayoutPanel1.Controls[kj]).Value = ((System.Windows.Forms.NumericUpDown)sender).Value;
                }
            }
            else
                ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel][ind] = (double)((System.Windows.Forms.NumericUpDown)sender).Value;
            DisegnaTracce();
            DisegnaPick();
        }

        /// <summary>
        /// Only redraws traces and picks; the check box state is not stored here.
        /// </summary>
        private void checkBoxTroncaTracce_CheckedChanged(object sender, EventArgs e)
        {
            DisegnaTracce();
            DisegnaPick();
        }

        /// <summary>
        /// Reads the whole grid, not just the edited cell. Column j, counting from 1, feeds layer
        /// Str2 plus j - 1, so column 1 is Str2 and column 5 is Str6. Row 1 gives the Poisson ratio
        /// and row 2 the density, and columns past the grid's count are skipped. ToGridRis then
        /// refreshes the results grid from the updated layers.
        /// </summary>
        private void c1FlexGridModuli_AfterEdit(object sender, RowColEventArgs e)
        {
            int j = 1;
            for (ENomeStrato k = ENomeStrato.Str2; k <= ENomeStrato.Str6; k++)
            {
                if (j < this.c1FlexGridModuli.Cols.Count)
                {
                    ClassPub.Progetto.stratiGRM[(int)k].Poisson = ClassUtility.Valr(this.c1FlexGridModuli[1, j].ToString());
                    //la densita l'inserisco solo se ho disabilitato il calcolo autmatico
                    if (ClassPub.Progetto.StimaDensitaAutomatica == false)
                    {
                        ClassPub.Progetto.stratiGRM[(int)k].Densita = ClassUtility.Valr(this.c1FlexGridModuli[2, j].ToString());
                    }
                }
                j++;
            }

            ToGridRis();
        }

        /// <summary>
        /// Only rows 1 and 2, the two rows AfterEdit reads back, can be edited; edits on any other
        /// row are cancelled.
        /// </summary>
        private void c1FlexGridModuli_BeforeEdit(object sender, RowColEventArgs e)
        {
            if (e.Row != 1 && e.Row != 2)
                e.Cancel = true;
        }

        /// <summary>
        /// Column col maps to layer index col + 1, so an edit in column 2 sets the description of
        /// stratiGRM[3]. The section is then redrawn to show the new text.
        /// </summary>
        private void c1FlexGridRis_AfterEdit(object sender, RowColEventArgs e)
        {
            int col = e.Col;
            if (e.Row == this.c1FlexGridRis.Rows.Count - 2)
            {
                ClassPub.Progetto.stratiGRM[col + 1].Descrizione = this.c1FlexGridRis[e.Row, e.Col].ToString();
                this.disegnaSezione();
            }
        }

        /// <summary>
        /// Cancels edits everywhere except the second to last row, which is the only row AfterEdit
        /// stores.
        /// </summary>
        private void c1FlexGridRis_BeforeEdit(object sender, RowColEventArgs e)
        {
            if (e.Row != this.c1FlexGridRis.Rows.Count - 2)
                e.Cancel = true;
        }
        private void c1FlexGridModuli_MouseEnter(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Shows a tooltip only over header column 0. Rows 1 to 8 each name the quantity in that
        /// row, with units after a line break; any other cell gets empty text.
        /// </summary>
        private void c1FlexGridModuli_MouseEnterCell(object sender, RowColEventArgs e)
        {
            string text = "";
            if (e.Col == 0)
            {
                switch (e.Row)
                {
                    case 1:
                        text = Lr(1711, "Coefficiente di Poisson");
                        break;
                    case 2:
                        text = (Lr(5047, "Densità") + " <br/>[kg/m³]");
                        break;
                    case 3:
                        text = ("Vp<br/>[m/s]");
                        break;
                    case 4:
                        text = ("Vs<br/>[m/s]");
                        break;
                    case 5:
                        text = (Lr(5077, "Modulo di deformazione al taglio") + "<br/>[MPa]");
                        break;
                    case 6:
                        text = (Lr(5078, "Modulo edometrico") + "<br/>[MPa]");
                        break;
                    case 7:
                        text = (Lr(5079, "Modulo di compressibilità volumetrica") + "<br/>[MPa]");
                        break;
                    case 8:
                        text = (Lr(5080, "Modulo di Young") + "<br/>[MPa]");
                        break;
                }
            }
            Point loc = new Point();
            // The tooltip point is 4 pixels right of the cell's left edge and a third of its
            // height down. For a cell at X 100, Y 40 with height 21, the point is (104, 47).
            Rectangle rect = this.c1FlexGridModuli.GetCellRect(e.Row, e.Col);
            int x = rect.X + 4;
            int y = rect.Y + (rect.Height / 3);
            if (text.Length > 0)
            {
                loc = new Point(x, y);
                // The tooltip text is HTML, so the br tags break lines and the one-cell table
                // centres the text.
                text = "<table align='center'><tr><td>" + text + "</td></tr></table>";
                this.c1SuperTooltip1.Show(text, this.c1FlexGridModuli, loc);
            }
            else
            {
                // Cells without a description hide any tooltip still open from another cell.
                C1FlexGrid grig = (C1FlexGrid)sender;
                this.c1SuperTooltip1.Hide(grig);
            }
        }
        private void c1FlexGridModuli_MouseLeaveCell(object sender, RowColEventArgs e)
        {
            C1FlexGrid grig = (C1FlexGrid)sender;
            this.c1SuperTooltip1.Hide(grig);
        }
        /// <summary>
        /// Exchanges shots 1 and 2, both the trace file and its pick list, so each pick list stays
        /// with its traces; nothing is redrawn here.
        /// </summary>
        private void button1_Click_1(object sender, EventArgs e)
        {
            FileStandard.SEG2.ClassSeg2 segT = ClassPub.Progetto.fle[2];
            ClassPub.Progetto.fle[2] = ClassPub.Progetto.fle[1];
            ClassPub.Progetto.fle[1] = segT;

            ClassPick pkT = ClassPub.Progetto.pick[2];
            ClassPub.Progetto.pick[2] = ClassPub.Progetto.pick[1];
            ClassPub.Progetto.pick[1] = pkT;
        }

        #endregion
        #region ribbon
        /// <summary>
        /// The form closes right after the language dialog returns.
        /// </summary>
        private void ribbonButtonLingua_Click(object sender, EventArgs e)
        {
            ClassTranslate.Translate().showFormSelectLanguage();
            this.Close();
        }

        /// <summary>
        /// Runs Autopick, then redraws traces and then picks; the ribbon button below does the
        /// same.
        /// </summary>
        private void button2_Click_1(object sender, EventArgs e)
        {
            Autopick();
            DisegnaTracce();
            DisegnaPick();
        }
        private void ribbonButtonPickingAutomatico_Click(object sender, EventArgs e)
        {
            Autopick();
            DisegnaTracce();
            DisegnaPick();
        }

        /// <summary>
        /// Writes one line per shot and geophone position. Each line holds the source X, then the
        /// X of geophone k, then the pick time in ms for the trace whose trkId is k+1, since trkId
        /// counts from 1.
        /// </summary>
        private void ribbonButtonEsportaASCII_Click(object sender, EventArgs e)
        {
            // Returns without opening a dialog when FunzioneAbilitata refuses the feature.
            if (ClassRegistrazione.FunzioneAbilitata(-1) == false)
                return;
            SaveFileDialog SaveFileDialog1 = new SaveFileDialog();
            SaveFileDialog1.Filter = "File ascii (*.txt)|*.txt";
            if (SaveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                StreamWriter f = new StreamWriter(SaveFileDialog1.FileName);
                f.WriteLine("Souce  x [m] \t Geophone [m] \t Time [ms]");

                double[] geo = ClassPub.Progetto.PosizioniXGeofoni;
                // Side effect: c1FlexGrid1 is resized to one header row plus one row per geophone,
                // and its column 1 is filled with geophone X values as the lines are written.
                c1FlexGrid1.Rows.Count = geo.Length + 1;
                string linea = "";
                // Shots are counted by tab pages, so pick needs at least as many entries as there
                // are tabs.
                for (int j = 0; j < this.c1DockingTabScoppi.TabPages.Count; j++)
                {
                    for (int k = 0; k < geo.Length; k++)
                    {
                        linea = ClassPub.Progetto.pick[j].PosizioneSorgente.ToString("0.00");
                        this.c1FlexGrid1[k + 1, 1] = geo[k];
                        linea += "\t" + geo[k].ToString("0.00");
                        // A geophone without a pick gets a line with only two columns, and several
                        // picks with the same trkId add one time column each. For example, a Time
                        // of 0.0125 s is written as 12.5000.
                        for (int x = 0; x < ClassPub.Progetto.pick[j].List.Count; x++)
                        {
                            if (ClassPub.Progetto.pick[j].List[x].trkId == k + 1)
                                linea += "\t" + (ClassPub.Progetto.pick[j].List[x].Time * 1000).ToString("0.0000");
                        }
                        f.WriteLine(linea);
                    }
                }
                f.Close();
            }
        }

        /// <summary>
        /// On press, first checks that every shot and geophone has a first arrival and reports the
        /// first one missing. It then runs TrasportaDromocrone and checks that the input is
        /// consistent; if that check fails, the button is released.
        /// </summary>
        private void ribbonToggleButtonDromocrone_Click(object sender, EventArgs e)
        {
            if (this.ribbonToggleButtonDromocrone.Pressed == true)
            {
                int sht = 0; float geo = 0;
                if (CheckPicking(out sht, out geo) == false)
                {
                    MessageBox.Show(string.Format(Lr(5158, "Non è stato assegnato il primo arrivo per la battuta {0} sul geofono {1}"), sht, geo), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    return;
                }
                //traslo
                TrasportaDromocrone();
                if (CheckCorrettzzaInput() == false)
                {
                    MessageBox.Show(Lr(5062, "L'input dei dati non è corretto.") + " "
                        + Lr(5063, "Verificare che sia stato definito lo stesso numero di strati per le dromocrone dirette e inverse."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                    this.ribbonToggleButtonDromocrone.Pressed = false;
                    return;
                }
                // On success, the option flag and the ribbon check box agree, and the project is
                // marked modified.
                ClassOpzioniDisegno.Istanza().DromocroneTraslate = true;
                ribbonCheckBoxDromocroneTraslate.Checked = ClassOpzioniDisegno.Istanza().DromocroneTraslate;
                _fileModificato = true;
            }
            // Runs for both press and release, so releasing clears DromocroneTraslate before the
            // curves are redrawn.
            ClassOpzioniDisegno.Istanza().DromocroneTraslate = this.ribbonToggleButtonDromocrone.Pressed;
            this.DisegnaDromocrone();
        }

        #endregion
        /// <summary>
        /// Syncs the menu's check mark with the project flag each time the menu opens.
        /// </summary>
        private void c1ContextMenu3_Popup(object sender, EventArgs e)
        {
            c1CommandDensitaAutomatica.Checked = ClassPub.Progetto.StimaDensitaAutomatica;
        }

        /// <summary>
        /// Flips the flag and refreshes the results grid; c1FlexGridModuli_AfterEdit stores typed
        /// densities only while the flag is false.
        /// </summary>
        private void c1CommandDensitaAutomatica_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {
            ClassPub.Progetto.StimaDensitaAutomatica = !ClassPub.Progetto.StimaDensitaAutomatica;
            ToGridRis();
        }

        private void ribbonButtonEsportaAltriSoftware_Click(object sender, EventArgs e)
        {
        }

        private void c1Ribbon1_RibbonEvent(object sender, RibbonEventArgs e)
        {

        }

        /// <summary>
        /// Index 0 means VP and any other index means VS.
        /// </summary>
        private void ribbonComboBoxTipoOnde_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (ribbonComboBoxTipoOnde.SelectedIndex == 0)
                ClassPub.Progetto.TipoOnde = ETipoOnde.VP;
            else
                ClassPub.Progetto.TipoOnde = ETipoOnde.VS;

            // VP shows one import command; VS shows the two, Vs1 and Vs2.
            this.c1CommandImportaTracceVP.Visible = (ClassPub.Progetto.TipoOnde == ETipoOnde.VP);
            this.c1CommandImportaTracceVs1.Visible = (ClassPub.Progetto.TipoOnde == ETipoOnde.VS);
            this.c1CommandImportaTracceVs2.Visible = (ClassPub.Progetto.TipoOnde == ETipoOnde.VS);
        }

        /// <summary>
        /// importaTracce takes the shot by ref, so the local variable, possibly replaced by the
        /// call, is stored back into fle at _indexSel. The setup and drawing calls follow, and
        /// ClassUndoRedo.SalvaStato runs last so the saved state includes the import.
        /// </summary>
        private void c1CommandImportaTracceVP_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {
            var seg2 = ClassPub.Progetto.fle[this._indexSel];
            this.importaTracce(ref seg2);
            ClassPub.Progetto.fle[this._indexSel] = seg2;
            ClassPub.Progetto.ResetTracce();
            this.ImpostaParametriTracce();
            this.setComboTracce();
            this.SetupAmplificazione();
            this.DisegnaTracce();
            this.CaricaAmplificazioniTracce();
            this.ToGrid();

            this._fileModificato = true;
            ClassUndoRedo.SalvaStato();
        }

        private void c1CommandImportaTracceVs1_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {
            // Same steps as the VP import, but only when FunzioneAbilitata allows the feature.
            if (ClassRegistrazione.FunzioneAbilitata(-1) == false)
                return;
            var seg2 = ClassPub.Progetto.fle[this._indexSel];
            this.importaTracce(ref seg2);
            ClassPub.Progetto.fle[this._indexSel] = seg2;

            ClassPub.Progetto.ResetTracce();
            this.ImpostaParametriTracce();
            this.setComboTracce();
            this.SetupAmplificazione();
            this.DisegnaTracce();
            this.CaricaAmplificazioniTracce();
            this.ToGrid();

            this._fileModificato = true;
            ClassUndoRedo.SalvaStato();

        }

        /// <summary>
        /// The second S-wave set goes into fleVs2 and resets only those traces; the trace
        /// parameters, combo and amplification setup are left as they are.
        /// </summary>
        private void c1CommandImportaTracceVs2_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {
            if (ClassRegistrazione.FunzioneAbilitata(-1) == false)
                return;
            var seg2 = ClassPub.Progetto.fleVs2[this._indexSel];
            this.importaTracce(ref seg2);
            ClassPub.Progetto.fleVs2[this._indexSel] = seg2;

            ClassPub.Progetto.ResetTracceVs2();
            this.DisegnaTracce();
            this.CaricaAmplificazioniTracce();
            this.ToGrid();
            this._fileModificato = true;
            ClassUndoRedo.SalvaStato();
        }

        /// <summary>
        /// Dispatches by wave type. VP imports into fle; for VS, the first import fills fle while
        /// its Tracce is null, and later imports go into fleVs2.
        /// </summary>
        private void c1CommandImportaTracceVs_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {
            if (ClassRegistrazione.FunzioneAbilitata(-1) == false)
                return;
            if (ClassPub.Progetto.TipoOnde == ETipoOnde.VP)
                c1CommandImportaTracceVP_Click(sender, e);
            else if (ClassPub.Progetto.TipoOnde == ETipoOnde.VS)
            {
                if (ClassPub.Progetto.fle[this._indexSel].Tracce == null)
                    c1CommandImportaTracceVs1_Click(sender, e);
                else
                    c1CommandImportaTracceVs2_Click(sender, e);
            }
        }

        private void c1DockingTabTvTg_Click(object sender, EventArgs e)
        {
        }

        private void MDI_Shown(object sender, EventArgs e)
        {

        }

        private void ribbonToggleButtonZoomFilestraSeparata_PressedChanged(object sender, EventArgs e)
        {
            // Only stores the option; nothing is redrawn.
            ClassOpzioniDisegno.Istanza().ZoomFinestraSeparata = ribbonToggleButtonZoomFilestraSeparata.Pressed;
        }

        private void ribbonToggleButtonShot_Click(object sender, EventArgs e)
        {

        }

        private void ribbonToggleButtonShot_PressedChanged(object sender, EventArgs e)
        {
            // Stores the option and redraws the curves so it takes effect at once.
            ClassOpzioniDisegno.Istanza().Shots = this.ribbonToggleButtonShot.Pressed;
            this.DisegnaDromocrone();
        }

        private void ribbonToggleButtonVelocita_PressedChanged(object sender, EventArgs e)
        {
            ClassOpzioniDisegno.Istanza().Velocita = this.ribbonToggleButtonVelocita.Pressed;
            this.DisegnaDromocrone();
            // Unlike the other toggles, this one also refreshes the chart after redrawing.
            this.c1ChartDromocrone.Refresh();
        }

        private void ribbonToggleButtonDromo_PressedChanged(object sender, EventArgs e)
        {
            ClassOpzioniDisegno.Istanza().Dromocrone = this.ribbonToggleButtonDromo.Pressed;
            this.DisegnaDromocrone();
        }

        private void ribbonButton2_Click(object sender, EventArgs e)
        {
        }

        #region funzioni export
        /// <summary>
        /// Writes one semicolon-separated line per pick: running shot number, shot station,
        /// receiver station, first break in seconds, receiver elevation and shot elevation.
        /// Stations are positions divided by the spacing of the first two geophones.
        /// </summary>
        private void EsportaRayfract()
        {
            SaveFileDialog SaveFileDialog1 = new SaveFileDialog();
            SaveFileDialog1.Filter = "File csv (*.csv)|*.csv|File asc (*.asc)|*.asc";
            if (SaveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                System.IO.StreamWriter f = new System.IO.StreamWriter(SaveFileDialog1.FileName);
                string strLine = "Shot Nr.;Shot Station #;Receiver Station #;First Break (seconds),Receiver elevation #, shot elevation #";
                f.WriteLine(strLine);

                // d is the spacing of the first two geophones, and shiftX moves geophone 0 to d so
                // that stations start at 1. Geophones at 10, 12 and 14 give d 2, shiftX -8,
                // positions 2, 4, 6 and stations 1, 2, 3; a source at 8 becomes station 0. At
                // least two geophones are needed.
                double d = ClassPub.Progetto.PosizioniXGeofoni[1] - ClassPub.Progetto.PosizioniXGeofoni[0];
                double shiftX = -ClassPub.Progetto.PosizioniXGeofoni[0] + d;
                double[] pos = new double[ClassPub.Progetto.PosizioniXGeofoni.Length];
                double[] z = new double[ClassPub.Progetto.PosizioniXGeofoni.Length];
                for (int i = 0; i < ClassPub.Progetto.PosizioniXGeofoni.Length; i++)
                {
                    pos[i] = shiftX + ClassPub.Progetto.PosizioniXGeofoni[i];
                    z[i] = ClassPub.Progetto.PosizioniZGeofoni[i];
                }
                strLine = "";
                long tot;
                tot = 1;
                for (int j = 0; j < ClassPub.Progetto.pick.Count; j++)
                {
                    Interpolazione inter = new Interpolazione();
                    inter.LinearRegression(pos, z);
                    double zShot = ClassPub.Progetto.pick[j].PosizioneSorgenteZ;
                    for (int k = 0; k < ClassPub.Progetto.pick[j].List.Count; k++)
                    {

                        // Commas are replaced with dots so the decimals do not depend on the
                        // culture's separator.
                        string s1 = "" + tot.ToString().Replace(",", ".");
                        string s2 = "" + Math.Round((shiftX + ClassPub.Progetto.pick[j].PosizioneSorgente) / d, 2).ToString().Replace(",", ".");
                        // The receiver station is the pick's place in the list plus one, not its
                        // trkId, and s5 takes elevation by that same index, so the list order must
                        // match the geophone order.
                        string s3 = "" + (k + 1).ToString().Replace(",", ".");
                        // Time stays in seconds, rounded to four decimals.
                        string s4 = "" + Math.Round(ClassPub.Progetto.pick[j].List[k].Time, 4).ToString().Replace(",", ".");
                        string s5 = "" + Math.Round(ClassPub.Progetto.PosizioniZGeofoni[k], 2).ToString().Replace(",", ".");
                        string s6 = "" + Math.Round(zShot, 2).ToString().Replace(",", ".");
                        strLine = string.Format("{0};{1};{2};{3};{4};{5}", s1, s2, s3, s4, s5, s6);
                        f.WriteLine(strLine);
                    }
                    // tot counts shots, not lines, so all picks of one shot share a shot number
                    // starting at 1.
                    tot++;
                }
                f.Close();
            }
        }
        #endregion

        private void ribbonButtonEsportaCSV_Click(object sender, EventArgs e)
        {
            if (ClassRegistrazione.FunzioneAbilitata(-1) == false)
                return;
            EsportaRayfract();
        }

        private void ribbonTextBoxRaggio_ChangeCommitted(object sender, EventArgs e)
        {
            // Negative input is made positive, so "-3" sets a radius of 3.
            double raggio = Math.Abs(ClassUtility.Valr(ribbonTextBoxRaggio.Text));
            ClassOpzioniDisegno.Istanza().RadiusG = Math.Abs(raggio);
            this.disegnaSezione();
        }

        private void ribbonColorPickerRaggio_SelectedColorChanged(object sender, EventArgs e)
        {
            ClassOpzioniDisegno.Istanza().ColorePosGeofoni = ribbonColorPickerRaggio.Color;
            this.disegnaSezione();
        }

        private void ribbonTextBoxMinX_ChangeCommitted(object sender, EventArgs e)
        {
            // Axis limits are stored as typed; min is not compared with max.
            double minX = ClassUtility.Valr(ribbonTextBoxMinX.Text);
            ClassOpzioniDisegno.Istanza().MinX = minX;
            this.disegnaSezione();
        }

        private void ribbonTextBoxMaxX_ChangeCommitted(object sender, EventArgs e)
        {
            double maxX = ClassUtility.Valr(ribbonTextBoxMaxX.Text);
            ClassOpzioniDisegno.Istanza().MaxX = maxX;
            this.disegnaSezione();
        }

        private void ribbonTextBoxMinY_ChangeCommitted(object sender, EventArgs e)
        {
            double minY = ClassUtility.Valr(ribbonTextBoxMinY.Text);
            ClassOpzioniDisegno.Istanza().Miny = minY;
            this.disegnaSezione();
        }

        private void ribbonTextBoxMaxY_ChangeCommitted(object sender, EventArgs e)
        {
            double maxY = ClassUtility.Valr(ribbonTextBoxMaxY.Text);
            ClassOpzioniDisegno.Istanza().Maxy = maxY;
            this.disegnaSezione();
        }

        private void textBoxPosizioneSorgente_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter runs the validation handler directly, so the value applies without leaving the
            // box.
            if (e.KeyCode == Keys.Return)
                this.textBoxPosizioneSorgente_Validated_1(null, null);
        }

        private void textBoxPosizioneSorgente_Validated_1(object sender, EventArgs e)
        {
            // Ignored while _saltaEventi is set. SalvaDatiScoppio(-1) stores the shot fields, then
            // the tab change handler is rerun to reload the display for the current shot. Traces
            // are redrawn only when tab 0, the traces tab, is showing.
            if (_saltaEventi)
                return;
            SalvaDatiScoppio(-1);
            this.c1DockingTabScoppi_SelectedIndexChanged(null, null);
            if (c1DockingTabtracceDromocrone.SelectedIndex == 0)
            {
                DisegnaTracce();
            }
        }

        private void textBoxPosizioneSorgenteZ_Validated(object sender, EventArgs e)
        {
            // Same as the X handler, but without the trace redraw.
            if (_saltaEventi)
                return;
            SalvaDatiScoppio(-1);
            this.c1DockingTabScoppi_SelectedIndexChanged(null, null);
        }

        private void textBoxPosizioneSorgenteZ_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
                this.textBoxPosizioneSorgenteZ_Validated(null, null);
        }

        private void ribbonTextBoxDidascaliaAsseX_ChangeCommitted(object sender, EventArgs e)
        {
            ClassOpzioniDisegno.Istanza().DidascaliaAsseX = ribbonTextBoxDidascaliaAsseX.Text;
            this.disegnaSezione();
        }

        private void ribbonTextBoxDidascaliaAsseY_ChangeCommitted(object sender, EventArgs e)
        {
            ClassOpzioniDisegno.Istanza().DidascaliaAsseY = ribbonTextBoxDidascaliaAsseY.Text;
            this.disegnaSezione();
        }
        private void c1CommandSpostasopra_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {
            int i = this.c1FlexGrid1.Row - 1;//perchè il grid delle tracce ha come prima riga l'intestazione
            // Grid row 1, the first trace, has nothing above it and is left alone. Row 3 gives i 2
            // and swaps traces 2 and 1.
            if (i - 1 >= 0)
            {
                // Raw traces, filtered traces and X and Z geophone positions are all swapped at
                // the same index so they stay aligned; the picks are not touched.
                object szx = ClassPub.Progetto.fle[this._indexSel].Tracce[i];
                ClassPub.Progetto.fle[this._indexSel].Tracce[i] = ClassPub.Progetto.fle[this._indexSel].Tracce[i - 1];
                ClassPub.Progetto.fle[this._indexSel].Tracce[i - 1] = (FileStandard.SEG2.ClassTracciaSeg2)szx;

                object szxf = ClassPub.Progetto.fleFiltrate[this._indexSel].Tracce[i];
                object szxf2 = ClassPub.Progetto.fleFiltrate[this._indexSel].Tracce[i - 1];
                Swap(ref szxf, ref szxf2);
                ClassPub.Progetto.fleFiltrate[this._indexSel].Tracce[i] = (FileStandard.SEG2.ClassTracciaSeg2)szxf;
                ClassPub.Progetto.fleFiltrate[this._indexSel].Tracce[i - 1] = (FileStandard.SEG2.ClassTracciaSeg2)szxf2;

                //swap x,z geofoni corrispondenti
                szxf = ClassPub.Progetto.PosizioniXGeofoni[i];
                szxf2 = ClassPub.Progetto.PosizioniXGeofoni[i - 1];
                // Swap exchanges boxed copies of the doubles, so the results are cast back and
                // stored in the arrays.
                Swap(ref szxf, ref szxf2);
                ClassPub.Progetto.PosizioniXGeofoni[i] = (double)szxf;
                ClassPub.Progetto.PosizioniXGeofoni[i - 1] = (double)szxf2;

                szxf = ClassPub.Progetto.PosizioniZGeofoni[i];
                szxf2 = ClassPub.Progetto.PosizioniZGeofoni[i - 1];
                Swap(ref szxf, ref szxf2);
                ClassPub.Progetto.PosizioniZGeofoni[i] = (double)szxf;
                ClassPub.Progetto.PosizioniZGeofoni[i - 1] = (double)szxf2;
                this.DisegnaTracce();
                this.DisegnaPick();
                this.ToGrid();
            }
        }

        /// <summary>
        /// Exchanges the two references held in the caller's variables; the objects themselves are
        /// unchanged.
        /// </summary>
        private void Swap(ref object item1, ref object item2)
        {
            object tmp = item2;
            item2 = item1;
            item1 = tmp;
        }

        private void c1CommandSpostaSotto_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {

        }

        private void ribbonComboBoxCriticalDistance_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (ribbonComboBoxCriticalDistance.SelectedIndex == 1)//Si
                ClassPub.Progetto.CalcolaCriticalDistance = true;
            else
                ClassPub.Progetto.CalcolaCriticalDistance = false;
        }

        private void ribbonButtonAnnulla_Click(object sender, EventArgs e)
        {
            // Loads the previous undo state, then redraws whatever the active tab shows.
            ClassUndoRedo.CaricaStatoPassato();
            RicaricaStato();
        }

        private void RicaricaStato()
        {
            // Only tab 0 (general data) and tab 1 (traces, picks, grid and curves) are refreshed;
            // other tabs keep their current display.
            switch (c1DockingTab1.SelectedIndex)
            {
                case 0://progetto
                    CaricaDatiGenerali();
                    break;
                case 1://geofoni
                    {
                        DisegnaTracce();
                        DisegnaPick();
                        this.ToGrid();
                        this.DisegnaDromocrone();
                    }
                    break;
                default:
                    break;
            }
        }

        private void ribbonButtonRipristina_Click(object sender, EventArgs e)
        {
            ClassUndoRedo.CaricaStatoFuturo();
            RicaricaStato();
        }

        private void c1ChartDromocrone_MouseUp(object sender, MouseEventArgs e)
        {
        }

        private void c1CommandInvertiPolaritaTraccia_Click(object sender, C1.Win.C1Command.ClickEventArgs e)
        {
            for (int i = 0; i < this.c1FlexGrid1.Rows.Count; i++)
            {
                // Each selected row i maps to trace i - 1, because row 0 is the header. Samples
                // are negated in both the raw and filtered traces, looping over the raw length, so
                // the filtered trace needs at least as many samples.
                if (c1FlexGrid1.Rows[i].Selected == true)
                {
                    int ind = i - 1;
                    for (int k = 0; k < ClassPub.Progetto.fle[this._indexSel].Tracce[ind].Samples.Length; k++)
                    {
                        ClassPub.Progetto.fle[this._indexSel].Tracce[ind].Samples[k] = (-1) * ClassPub.Progetto.fle[this._indexSel].Tracce[ind].Samples[k];
                        ClassPub.Progetto.fleFiltrate[this._indexSel].Tracce[ind].Samples[k] = (-1) * ClassPub.Progetto.fleFiltrate[this._indexSel].Tracce[ind].Samples[k];
                    }
                }
            }
            if (c1DockingTabtracceDromocrone.SelectedIndex == 0)
            {
                DisegnaTracce();
            }
        }

        private void c1ContextMenu1_Popup(object sender, EventArgs e)
        {
            c1CommandInvertiPolaritaTraccia.Enabled = (c1DockingTabtracceDromocrone.SelectedIndex == 0);//abilitato solo nella tab tracce
        }

        private void ribbonNumericBoxXmin_ValueChanged(object sender, EventArgs e)
        {
            // Stores the axis limit from the box text and redraws traces only when the traces tab
            // is showing.
            if (this._saltaEventi == true)
                return;
            ClassPub.Progetto.XMin = ClassUtility.Valr(this.ribbonNumericBoxXmin.Text);
            if (c1DockingTabtracceDromocrone.SelectedIndex == 0)
            {
                DisegnaTracce();
            }
        }

        private void ribbonNumericBoxXMax_ValueChanged(object sender, EventArgs e)
        {
            if (this._saltaEventi == true)
                return;
            ClassPub.Progetto.XMax = ClassUtility.Valr(this.ribbonNumericBoxXMax.Text);
            if (c1DockingTabtracceDromocrone.SelectedIndex == 0)
            {
                DisegnaTracce();
            }
        }

        private void textBoxPosizioneSorgente_TextChanged_1(object sender, EventArgs e)
        {

        }

        private void ribbonNumericBoxMinXDromocrone_ValueChanged(object sender, EventArgs e)
        {
            // Each of the six curve axis handlers only calls ridisegna, and does nothing while
            // _saltaEventi is set.
            if (this._saltaEventi == true)
                return;
            this.ridisegna();
        }

        private void ribbonNumericBoxMaxXDromocrone_ValueChanged(object sender, EventArgs e)
        {
            if (this._saltaEventi == true)
                return;
            this.ridisegna();
        }

        private void ribbonNumericBoxstepXDromocrone_ValueChanged(object sender, EventArgs e)
        {
            if (this._saltaEventi == true)
                return;
            this.ridisegna();
        }

        private void ribbonNumericBoxMinYDromocrone_ValueChanged(object sender, EventArgs e)
        {
            if (this._saltaEventi == true)
                return;
            this.ridisegna();
        }

        private void ribbonNumericBoxMaxYDromocrone_ValueChanged(object sender, EventArgs e)
        {
            if (this._saltaEventi == true)
                return;
            this.ridisegna();
        }

        private void ribbonNumericBoxstepYDromocrone_ValueChanged(object sender, EventArgs e)
        {
            if (this._saltaEventi == true)
                return;
            this.ridisegna();
        }

        private void ribbonTrackBarTrasparenza_ValueChanged(object sender, EventArgs e)
        {
            // Stores the transparency and redraws traces, whichever tab is showing.
            ClassPub.Progetto.Trasparenza = this.ribbonTrackBarTrasparenza.Value;
            DisegnaTracce();
        }
    }
}
