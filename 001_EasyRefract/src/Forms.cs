/*
 * Small dialogs that edit project data, plus a zoom window for one trace. FormDialogo is the
 * shared base: clicking OK calls the virtual Conferma, and each dialog overrides it to write its
 * grid or list back into ClassPub.Progetto or the drawing options. The OK button's DialogResult
 * then closes the dialog. The send-mail dialog clears that result so it closes only after a
 * successful send. FormZoom is kept as a single instance and repaints whenever its centre time
 * changes.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Dormeto.Translation;

namespace EasyRefract
{
    /// <summary>
    /// Base of the program's small dialogs: a grid or list filling the window over an OK and a
    /// Cancel button.
    /// </summary>
    public class FormDialogo : Form
    {
        protected readonly Button buttonOK = new Button { Text = "OK", DialogResult = DialogResult.OK };
        protected readonly Button buttonAnnulla = new Button { Text = "Annulla", DialogResult = DialogResult.Cancel };
        /// <summary>
        /// Buttons flow right to left, so the button added first, Annulla, sits at the far right.
        /// </summary>
        protected readonly FlowLayoutPanel pulsanti = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 34, FlowDirection = FlowDirection.RightToLeft };

        public FormDialogo()
        {
            ClientSize = new Size(420, 440);
            StartPosition = FormStartPosition.CenterParent;
            pulsanti.Controls.Add(buttonAnnulla);
            pulsanti.Controls.Add(buttonOK);
            Controls.Add(pulsanti);
            AcceptButton = buttonOK;
            CancelButton = buttonAnnulla;
            // Enter also triggers this handler, through AcceptButton.
            buttonOK.Click += (s, e) => Conferma();
        }

        /// <summary>
        /// Default does nothing, so OK simply closes a dialog that does not override it.
        /// </summary>
        protected virtual void Conferma()
        {
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            // OnLoad runs after the subclass constructors have built their controls, so the
            // translation sees all of them.
            ClassTranslate.Translate().translateForm(this);
        }

        /// <summary>
        /// Column names serve as both the column keys and the headers.
        /// </summary>
        protected DataGridView NuovaGriglia(params string[] colonne)
        {
            DataGridView g = new DataGridView { Dock = DockStyle.Fill, AllowUserToAddRows = false, RowHeadersWidth = 50 };
            foreach (string c in colonne)
                g.Columns.Add(c, c);
            Controls.Add(g);
            // Brought to the front so that it is docked last and fills only the space left above
            // the button panel.
            g.BringToFront();
            return g;
        }
    }

    /// <summary>
    /// Geophone positions: X and Z of each geophone, one per trace of the longest shot; new
    /// positions follow the spacing of the first two.
    /// </summary>
    public class FormPosizioneGeofoni : FormDialogo
    {
        public readonly DataGridView griglia;

        public FormPosizioneGeofoni()
        {
            Text = "Posizione geofoni";
            griglia = NuovaGriglia("X [m]", "Z [m]");
            double[] x = ClassPub.Progetto.PosizioniXGeofoni;
            double[] z = ClassPub.Progetto.PosizioniZGeofoni;
            // At least one shot must exist in fle, because Max on an empty list throws.
            int n = Math.Max(x.Length, ClassPub.Progetto.fle.Max(f => f.Tracce == null ? 0 : f.Tracce.Count));
            // The spacing comes from the first two positions, or is 1 when fewer than two are
            // stored.
            double passo = x.Length > 1 ? x[1] - x[0] : 1;
            for (int i = 0; i < n; i++)
            {
                // Missing positions continue from the last one. For example, with x = {0, 2, 4}
                // and n = 5, rows 4 and 5 get 6 and 8. With no positions at all, row i gets i.
                double xi = i < x.Length ? x[i] : (x.Length > 0 ? x[x.Length - 1] : 0) + passo * (i - x.Length + (x.Length > 0 ? 1 : 0));
                griglia.Rows.Add(xi.ToString("0.00"), (i < z.Length ? z[i] : 0).ToString("0.00"));
                griglia.Rows[i].HeaderCell.Value = (i + 1).ToString();
            }
        }

        protected override void Conferma()
        {
            // AllowUserToAddRows is false, so the count holds no empty new-row line.
            int n = griglia.Rows.Count;
            double[] x = new double[n];
            double[] z = new double[n];
            for (int i = 0; i < n; i++)
            {
                // Valr accepts "," or "." as the decimal mark and gives 0 for text that is not a
                // number.
                x[i] = ClassUtility.Valr(griglia[0, i].Value);
                z[i] = ClassUtility.Valr(griglia[1, i].Value);
            }
            ClassPub.Progetto.PosizioniXGeofoni = x;
            ClassPub.Progetto.PosizioniZGeofoni = z;
            foreach (ClassPick p in ClassPub.Progetto.pick)
                for (int i = 0; i < p.List.Count && i < n; i++)
                {
                    // Each pick takes the position of its own trace, trkId - 1, not of its place
                    // in the list.
                    p.List[i].X = x[p.List[i].trkId - 1];
                    p.List[i].Z = z[p.List[i].trkId - 1];
                }
        }
    }

    /// <summary>
    /// Shots used in the processing and drawn with the travel-time curves.
    /// </summary>
    public class FormOpzioniScoppi : FormDialogo
    {
        public readonly CheckedListBox lista = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true };

        public FormOpzioniScoppi()
        {
            Text = "Opzioni battute";
            Controls.Add(lista);
            lista.BringToFront();
            List<ClassPick> pick = ClassPub.Progetto.pick;
            // Items follow the order of the picks, and Conferma maps item i back to pick i.
            for (int i = 0; i < pick.Count; i++)
                lista.Items.Add(MDI.Lr(5041, "Battuta") + " " + (i + 1) + " (X = " + pick[i].PosizioneSorgente.ToString("0.0") + " m)", pick[i].Enabled);
        }

        protected override void Conferma()
        {
            for (int i = 0; i < lista.Items.Count; i++)
                ClassPub.Progetto.pick[i].Enabled = lista.GetItemChecked(i);
        }
    }

    /// <summary>
    /// Gain of each trace of a shot.
    /// </summary>
    public class FormAmplificazioneTracce : FormDialogo
    {
        private readonly int _indexSel;
        public readonly DataGridView griglia;

        public FormAmplificazioneTracce(int indexSel)
        {
            _indexSel = indexSel;
            Text = "Amplificazione tracce";
            griglia = NuovaGriglia(MDI.Lr(2524, "Traccia"), "A");
            // The shot's gain array is shown one row per trace.
            double[] a = ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[indexSel];
            for (int i = 0; i < a.Length; i++)
                griglia.Rows.Add((i + 1).ToString(), a[i].ToString("0.00"));
            griglia.Columns[0].ReadOnly = true;
        }

        protected override void Conferma()
        {
            // The same array is edited in place, so the options change without any reassignment.
            double[] a = ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel];
            for (int i = 0; i < a.Length && i < griglia.Rows.Count; i++)
                a[i] = ClassUtility.Valr(griglia[1, i].Value);
        }
    }

    /// <summary>
    /// The charts and drawings to print.
    /// </summary>
    public class FormCheckPreview : FormDialogo
    {
        public readonly CheckedListBox lista = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true };
        private readonly int _battute;

        public FormCheckPreview()
        {
            Text = "Anteprima di stampa";
            Controls.Add(lista);
            lista.BringToFront();
            // The shot count is taken once, so the item indices used by the accessors stay fixed.
            // For 3 shots: item 0 is the location, items 1 to 3 are the traces, Dromocrone is item
            // 4 and Mappa is item 8.
            _battute = ClassPub.Progetto.pick.Count;
            lista.Items.Add("Localizzazione", true);
            for (int i = 0; i < _battute; i++)
                lista.Items.Add(MDI.Lr(2524, "Traccia") + " " + MDI.Lr(5041, "Battuta") + " " + (i + 1), true);
            foreach (string voce in new[] { "Dromocrone", "Funzione velocità", "Funzione tempo-profondità", "Rifrattori", "Mappa 3D" })
                lista.Items.Add(voce, true);
        }

        private bool Voce(int i)
        {
            return lista.GetItemChecked(i);
        }

        public bool Zona() { return Voce(0); }
        /// <summary>
        /// Items 1 to _battute, one per shot, in shot order.
        /// </summary>
        public bool[] Traccia() { return Enumerable.Range(1, _battute).Select(Voce).ToArray(); }
        public bool Dromocrone() { return Voce(_battute + 1); }
        public bool FV() { return Voce(_battute + 2); }
        public bool FTP() { return Voce(_battute + 3); }
        public bool Rifrattori() { return Voce(_battute + 4); }
        public bool Mappa() { return Voce(_battute + 5); }
    }

    /// <summary>
    /// Data of the firm that made the survey, printed in the report.
    /// </summary>
    public class FormDatiStudioTecnico : FormDialogo
    {
        public readonly DataGridView griglia;
        private readonly System.Reflection.PropertyInfo[] _campi;

        public FormDatiStudioTecnico()
        {
            Text = "Dati studio tecnico";
            griglia = NuovaGriglia("", "");
            griglia.Columns[0].ReadOnly = true;
            ClassDatiStudioTecnico dati = ClassPub.Progetto.DatiStudioTecnico;
            // Only writable string properties are listed. Row i and _campi[i] refer to the same
            // property, because Conferma walks this same array.
            _campi = typeof(ClassDatiStudioTecnico).GetProperties().Where(p => p.PropertyType == typeof(string) && p.CanWrite).ToArray();
            foreach (var c in _campi)
                griglia.Rows.Add(c.Name, c.GetValue(dati, null));
        }

        protected override void Conferma()
        {
            for (int i = 0; i < _campi.Length; i++)
                _campi[i].SetValue(ClassPub.Progetto.DatiStudioTecnico, Convert.ToString(griglia[1, i].Value), null);
        }
    }

    /// <summary>
    /// One trace of the shot around the time under the cursor, enlarged, in a window of its own.
    /// </summary>
    public class FormZoom : Form
    {
        private static FormZoom _istanza;
        public int IndexFile;
        public int IndexTraccia;
        private float _msCentro;

        /// <summary>
        /// Hides Form.Parent. OnFormClosing tells the form set here that the zoom is off.
        /// </summary>
        public new MDI Parent;

        public static FormZoom Istanza()
        {
            // Closing the window disposes it, so a new one is built on the next call.
            if (_istanza == null || _istanza.IsDisposed)
                _istanza = new FormZoom();
            return _istanza;
        }

        private FormZoom()
        {
            Text = "Zoom";
            ClientSize = new Size(260, 400);
            FormBorderStyle = FormBorderStyle.SizableToolWindow;
            DoubleBuffered = true;
            BackColor = Color.White;
        }

        /// <summary>
        /// Time (ms) at the middle of the window; 50 ms are shown on each side.
        /// </summary>
        public float MSCentro
        {
            get { return _msCentro; }
            set
            {
                _msCentro = value;
                // Invalidate triggers a repaint at the new centre time.
                Invalidate();
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            try
            {
                var traccia = ClassPub.Progetto.fle[IndexFile].Tracce[IndexTraccia];
                // The sample interval is converted to milliseconds.
                double dt = ClassUtility.Valr(traccia.SAMPLE_INTERVAL) * 1000;
                double[] s = traccia.Samples;
                double max = s.Max(v => Math.Abs(v));
                // A trace of all zeros or a non-positive interval draws nothing, not even the
                // centre line.
                if (dt <= 0 || max == 0)
                    return;
                float h = ClientSize.Height, w = ClientSize.Width;
                List<PointF> punti = new List<PointF>();
                for (int i = 0; i < s.Length; i++)
                {
                    // Time measured from the window's top edge, which sits at _msCentro - 50. For
                    // example, with _msCentro 120 and dt 0.5, sample 200 (100 ms) gives t = 30,
                    // drawn at 30% of the height.
                    double t = i * dt - (_msCentro - 50);
                    if (t >= 0 && t <= 100)
                        punti.Add(new PointF((float)(w / 2 + s[i] / max * w / 2 * 0.9), (float)(t / 100 * h)));
                }
                // The red line marks the centre time.
                e.Graphics.DrawLine(Pens.Red, 0, h / 2, w, h / 2);
                if (punti.Count > 1)
                    e.Graphics.DrawLines(Pens.Black, punti.ToArray());
            }
            catch (Exception)
            {
            }
        }

        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            base.OnFormClosing(e);
            // Parent is set by the caller, so closing without one notifies nobody.
            if (Parent != null)
                Parent.DisattivaZoomFinestraSeparata();
        }
    }

    /// <summary>
    /// Message to the support, with the project attached if wanted.
    /// </summary>
    public class DialogSendEmail : FormDialogo
    {
        public string FileName = "";
        public readonly C1.Win.C1Input.C1TextBox C1TextBoxDa = new C1.Win.C1Input.C1TextBox();
        public readonly C1.Win.C1Input.C1TextBox C1TextBoxA = new C1.Win.C1Input.C1TextBox();
        public readonly C1.Win.C1Input.C1TextBox C1TextBoxOggetto = new C1.Win.C1Input.C1TextBox();
        public readonly C1.Win.C1Input.C1TextBox C1TextBoxFile = new C1.Win.C1Input.C1TextBox { ReadOnly = true };
        public readonly C1.Win.C1Input.C1TextBox C1TextBoxCorpo = new C1.Win.C1Input.C1TextBox { Multiline = true, Dock = DockStyle.Fill };

        public DialogSendEmail()
        {
            Text = "Invia email";
            buttonOK.Text = "Invia";
            // None keeps the dialog open after the click, and Conferma sets OK only once the mail
            // has gone.
            buttonOK.DialogResult = DialogResult.None;
            TableLayoutPanel campi = new TableLayoutPanel { Dock = DockStyle.Top, Height = 110, ColumnCount = 2 };
            campi.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 70));
            campi.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100));
            string[] etichette = { "Da:", "A:", "Oggetto:", "Allegato:" };
            Control[] caselle = { C1TextBoxDa, C1TextBoxA, C1TextBoxOggetto, C1TextBoxFile };
            for (int i = 0; i < 4; i++)
            {
                caselle[i].Dock = DockStyle.Fill;
                campi.Controls.Add(new Label { Text = etichette[i], AutoSize = true }, 0, i);
                campi.Controls.Add(caselle[i], 1, i);
            }
            C1TextBoxA.Text = "support@contoso.example";
            Controls.Add(C1TextBoxCorpo);
            Controls.Add(campi);
            // The body is docked last, so it fills the space between the fields at the top and the
            // buttons.
            C1TextBoxCorpo.BringToFront();
        }

        protected override void Conferma()
        {
            // A failed send leaves the dialog open with its text, so the user can try again.
            if (Program.SenEmail(C1TextBoxDa.Text, C1TextBoxA.Text, C1TextBoxOggetto.Text, C1TextBoxCorpo.Text, FileName))
            {
                MessageBox.Show("Email inviata correttamente", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                DialogResult = DialogResult.OK;
            }
            else
                MessageBox.Show("Errore nell'invio della email.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
    }
}
