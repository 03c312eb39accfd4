/*
 * Loads seismic trace files of several formats into one SEG2-shaped container and draws the traces
 * and their picked times on a chart. importaTracce picks the reader from the file extension and,
 * for SEG2 and BISON-2, from the dialog filter. It converts the traces into ClassTracciaSeg2
 * objects and then updates the geophone and source positions held in the shared ClassPub.Progetto.
 * It also cuts or pads every trace to the acquisition duration. ImpostaParametriTracce and
 * SetupAmplificazione derive the time limit and per-shot gains that DisegnaTracce uses to render
 * shot _indexSel, from raw or filtered data. DisegnaPick copies the Y-axis limits that
 * DisegnaTracce sets, so the traces must be drawn before the picks.
 */
using C1.Win.C1Ribbon;
using FileStandard;
using SEG1 = FileStandard.SEG1;
using SEG2 = FileStandard.SEG2;
using SEGY = FileStandard.SEGY;
using SU = FileStandard.SU;
using Ambrogeo = FileStandard.Ambrogeo;
using FileStandard.SEG2;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using System.Xml.Serialization;

namespace EasyRefract
{
    public partial class MDI : C1.Win.C1Ribbon.C1RibbonForm
    {
        private int indexScoppioMouse = -1;
        private List<String> _tempList = new List<String>();
        private String _fileAperto = "";
        System.Windows.Forms.ToolTip ToolTipStatus = new System.Windows.Forms.ToolTip();
        private System.Windows.Forms.PrintDialog printDialog1 = new System.Windows.Forms.PrintDialog();
        private List<Image> Blist = new List<Image>();
        private int _indexRect = -1;
        private bool _createRect = true;
        private PointF movTMP = new Point(0, 0);

        /// <summary>
        /// Builds the designer controls first, then changes the thread culture, then hides the
        /// ASCII export button and its separator.
        /// </summary>
        public MDI()
        {
            InitializeComponent();
            try
            {
                // Modifico il culture di default
                System.Globalization.CultureInfo myCI =
                new System.Globalization.CultureInfo("it-IT");
                // The Italian culture is kept but its separators are swapped, so doubles formatted
                // or parsed on this thread use "." for decimals: 0.00025 is written "0.00025", not
                // "0,00025". This affects only the calling thread.
                myCI.NumberFormat.NumberDecimalSeparator = ".";
                myCI.NumberFormat.NumberGroupSeparator = ",";
                Thread.CurrentThread.CurrentCulture = myCI;
            }
            catch (Exception ex)
            {
                // If the culture cannot be set, a message is shown and construction continues with
                // the previous culture.
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            ribbonButtonEsportaASCII.Visible = false;
            ribbonSeparator17.Visible = false;
        }

        private void apriToolStripMenuItem_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Lets the user choose one file and loads its traces into fle, which is passed by ref so
        /// the caller's container can be replaced by a new object or extended in place. A cancelled
        /// dialog returns true and leaves fle untouched; false is returned only after a caught
        /// exception.
        /// </summary>
        bool importaTracce(ref SEG2.ClassSeg2 fle)
        {
            try
            {

                OpenFileDialog open = new OpenFileDialog();
                // FilterIndex is 1-based and its order matters: index 7 is the BISON-2 entry,
                // which shares the .dat extension with the SEG2 entry, so the extension alone
                // cannot tell them apart.
                open.Filter = "File seg2 (*.seg2;*.sg2;*.dat)|*.seg2;*.sg2;*.dat|File segy (*.sgy;*.segy)|*.sgy;*.segy|File su (*.su)|*.su|File Ambrogeo (*dta)|*.dta|File Dolang (*.txt)|*.txt|File drm (*.drm)|*.drm|BISON-2 (*.dat)|*.dat";
                open.Multiselect = false;
                double valore = 0;
                if (open.ShowDialog() == DialogResult.OK)
                {
                    // While primo is true, the loaded traces replace whatever fle held. Only the
                    // SEG2 and BISON-2 branches ask the user and can set it to false to append
                    // instead.
                    bool primo = true;
                    FileInfo filei = new FileInfo(open.FileName);
                    String extFile = filei.Extension.ToUpper();
                    // Ambrogeo: fle is always replaced. Only the samples and the sample interval
                    // of each trace are copied into new SEG2 traces, with no source or receiver
                    // location.
                    if (extFile == ".DTA")
                    {
                        Ambrogeo.ClassAmbrogeo amb = new Ambrogeo.ClassAmbrogeo();
                        amb.estrai(open.FileName);

                        if (primo)
                        {
                            fle = new SEG2.ClassSeg2();
                            fle.Tracce = new List<SEG2.ClassTracciaSeg2>();
                        }

                        for (int i = 0; i < amb.Tracce.Count; i++)
                        {
                            ClassTracciaSeg2 tr = new ClassTracciaSeg2();
                            tr.Samples = new double[amb.Tracce[i].Samples.Length];
                            Array.Copy(amb.Tracce[i].Samples, tr.Samples, amb.Tracce[i].Samples.Length);
                            tr.SAMPLE_INTERVAL = amb.Tracce[i].SAMPLE_INTERVAL.ToString();

                            fle.Tracce.Add(tr);
                        }
                    }
                    // SEG2 branch, skipped when the BISON-2 filter was chosen, because that .dat
                    // case is handled further down.
                    if (extFile == ".DAT" || extFile == ".SG2" || extFile == ".SEG2")
                    {
                        if (open.FilterIndex != 7)
                        {

                            // The question is asked only when fle already holds traces; otherwise
                            // primo stays true and the new file simply replaces fle.
                            if (fle != null && fle.Tracce != null && fle.Tracce.Count > 0)
                            {
                                if (MessageBox.Show("Eliminare le tracce già presenti?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                                {
                                    primo = true; //primo file se vero elimina le tracce precedenti
                                }
                                else
                                {
                                    primo = false; // se falso continua ad aggiungere
                                }
                            }
                            if (primo)
                            {
                                fle = new SEG2.ClassSeg2(); //elimino i file precedenti
                            }
                            // The file is parsed into a separate container first. On replace, that
                            // container becomes fle; on append, its trace objects themselves are
                            // added to the existing list.
                            SEG2.ClassSeg2 fle2 = new SEG2.ClassSeg2();

                            fle2.Estrai(open.FileName);
                            if (primo)
                            {
                                fle = fle2;
                            }
                            else
                            {
                                for (int i = 0; i < fle2.Tracce.Count; i++)
                                {
                                    fle.Tracce.Add(fle2.Tracce[i]);
                                }

                            }
                        }
                    }
                    // SEG-Y: fle is always replaced. SEG-Y stores the sample interval in
                    // microseconds, so dividing by 1,000,000 gives seconds; a header value of 250
                    // becomes 0.00025.
                    if (extFile == ".SGY" || extFile == ".SEGY")  //Segy
                    {
                        SEGY.ClassSEGY fitmp = new SEGY.ClassSEGY();

                        fitmp.Estrai(open.FileName);
                        fle = new SEG2.ClassSeg2();
                        fle.Tracce = new List<ClassTracciaSeg2>();

                        for (int i = 0; i < fitmp.Tracce.Count; i++)
                        {
                            SEG2.ClassTracciaSeg2 tr = new ClassTracciaSeg2();
                            tr.Samples = new double[fitmp.Tracce[i].Samples.Length];
                            Array.Copy(fitmp.Tracce[i].Samples, tr.Samples, fitmp.Tracce[i].Samples.Length);
                            tr.SAMPLE_INTERVAL = (ClassUtility.Valr(fitmp.Tracce[i].SampleInterval.ToString()) / 1000000f).ToString();
                            tr.SAMPLE_INTERVAL = (ClassUtility.Valr(fitmp.Tracce[i].SampleInterval.ToString()) / 1000000f).ToString();
                            // The source X and the distance from the source are copied only when
                            // positive. A zero or negative header value leaves that location
                            // string as the new trace has it.
                            if (fitmp.Tracce[i].SourceCoordinateX > 0)
                                tr.SOURCE_LOCATION = fitmp.Tracce[i].SourceCoordinateX.ToString();
                            if (fitmp.Tracce[i].DistanceFromCenterOfTheSource > 0)
                                tr.RECEIVER_LOCATION = fitmp.Tracce[i].DistanceFromCenterOfTheSource.ToString();
                            fle.Tracce.Add(tr);
                        }
                    }
                    // SU: the constructor reads the file, and the conversion matches the SEG-Y
                    // branch, including the microsecond-to-second division.
                    if (extFile == ".SU")  //SU
                    {
                        SU.ClassSU su = new SU.ClassSU(open.FileName);

                        fle = new SEG2.ClassSeg2();
                        fle.Tracce = new List<ClassTracciaSeg2>();

                        for (int i = 0; i < su.Tracce.Count; i++)
                        {
                            SEG2.ClassTracciaSeg2 tr = new ClassTracciaSeg2();
                            tr.Samples = new double[su.Tracce[i].Samples.Length];
                            Array.Copy(su.Tracce[i].Samples, tr.Samples, su.Tracce[i].Samples.Length);
                            tr.SAMPLE_INTERVAL = (ClassUtility.Valr(su.Tracce[i].SampleInterval.ToString()) / 1000000f).ToString();
                            if (su.Tracce[i].SourceCoordinateX > 0)
                                tr.SOURCE_LOCATION = su.Tracce[i].SourceCoordinateX.ToString();
                            if (su.Tracce[i].DistanceFromCenterOfTheSource > 0)
                                tr.RECEIVER_LOCATION = su.Tracce[i].DistanceFromCenterOfTheSource.ToString();
                            fle.Tracce.Add(tr);
                        }
                    }

                    // Dolang text is converted by SEGExp.exe from the application folder into a
                    // temporary .dat file, which is then parsed as SEG2. The three arguments are
                    // joined with "|". WaitForExit blocks until the converter ends, so the file is
                    // complete before Estrai reads it.
                    if (extFile == ".TXT")  //Dolang
                    {
                        String tempFile = Path.GetTempFileName().Replace(".tmp", ".dat");
                        System.Diagnostics.Process p = System.Diagnostics.Process.Start(Application.StartupPath + "\\SEGExp.exe", open.FileName + "|" + tempFile + "|" + ClassUtility.getKeyRegedit());
                        p.WaitForExit();
                        fle = new SEG2.ClassSeg2();
                        fle.Estrai(tempFile);
                    }
                    if (extFile == ".DRM")  //DRM
                    {
                        this.Cursor = Cursors.WaitCursor;
                        // ClassDRMSara is assigned to the ClassSeg2 reference, so it derives from
                        // ClassSeg2; the cast reaches its own Estrai.
                        fle = new SEG2.ClassDRMSara();
                        ((SEG2.ClassDRMSara)fle).Estrai(open.FileName);
                        this.Cursor = Cursors.Default;
                    }
                    // BISON-2: the same replace-or-append choice as for SEG2, but the file is
                    // parsed with the SEG1 reader, whose trace objects are added directly to fle.
                    if (extFile == ".DAT" && open.FilterIndex == 7)  //BISON
                    {
                        if (fle != null && fle.Tracce != null && fle.Tracce.Count > 0)
                        {
                            if (MessageBox.Show("Eliminare le tracce già presenti?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                            {
                                primo = true; //primo file se vero elimina le tracce precedenti
                            }
                            else
                            {
                                primo = false; // se falso continua ad aggiungere
                            }
                        }
                        if (primo)
                        {
                            fle = new SEG2.ClassSeg2(); //elimino i file precedenti
                        }
                        SEG1.ClassSeg1 fle2 = new SEG1.ClassSeg1();

                        fle2.Estrai(open.FileName);
                        if (primo)
                        {
                            // On replace, the new container gets a fresh list before the traces
                            // are copied into it.
                            fle.Tracce = new List<ClassTracciaSeg2>();
                            for (int i = 0; i < fle2.Tracce.Count; i++)
                            {
                                fle.Tracce.Add(fle2.Tracce[i]);
                            }

                        }
                        else
                        {
                            for (int i = 0; i < fle2.Tracce.Count; i++)
                            {
                                fle.Tracce.Add(fle2.Tracce[i]);
                            }
                        }
                    }
                    // From here on, the code runs for every format and reads fle.Tracce[0]. A file
                    // with no traces therefore throws and ends in the catch with false.
                    double[] xt_temp = ClassPub.Progetto.PosizioniXGeofoni;

                    // The first trace's source location, if present and below 500, becomes the
                    // source position of the current shot pick[_indexSel]; a value of 500 or more
                    // is ignored.
                    if (fle.Tracce[0].SOURCE_LOCATION != null && fle.Tracce[0].SOURCE_LOCATION.Length > 0)
                    {
                        valore = ClassUtility.Valr(fle.Tracce[0].SOURCE_LOCATION);
                        if (valore < 500)
                        {
                            ClassPub.Progetto.pick[_indexSel].PosizioneSorgente = valore;
                        }
                    }
                    // Geophone positions are read from the file only when the project has none
                    // yet. RECEIVER_LOCATION is split on spaces: the first field gives X, and the
                    // second and then the third field set Z. Each value is kept only when below
                    // 500, otherwise it stays 0. For example, "12.5 0 1.2" gives x=12.5 and z=1.2.
                    if (xt_temp.Length == 0)
                    {
                        xt_temp = new double[fle.Tracce.Count];
                        double[] zt_temp = new double[fle.Tracce.Count];
                        char[] sep = { ' ' };
                        for (int i = 0; i < fle.Tracce.Count; i++)
                        {
                            if (fle.Tracce[i].RECEIVER_LOCATION != null && fle.Tracce[i].RECEIVER_LOCATION.Length > 0)
                            {
                                String[] valori = fle.Tracce[i].RECEIVER_LOCATION.Split(sep);
                                if (valori.Length > 0)
                                {
                                    valore = ClassUtility.Valr(valori[0]);
                                    if (valore < 500)
                                    {
                                        xt_temp[i] = valore;
                                    }
                                }
                                if (valori.Length > 1)
                                {
                                    valore = ClassUtility.Valr(valori[1]);
                                    if (valore < 500)
                                    {
                                        zt_temp[i] = valore;
                                    }
                                }
                                if (valori.Length > 2)
                                {
                                    valore = ClassUtility.Valr(valori[2]);
                                    if (valore < 500)
                                    {
                                        zt_temp[i] = valore;
                                    }
                                }
                            }
                        }
                        // The file positions are adopted only when more than two X values are
                        // positive. With locations "0", "2", "4", the count is 2, so the project
                        // arrays stay empty.
                        int contaX = 0;
                        for (int i = 0; i < xt_temp.Length; i++)
                        {
                            if (xt_temp[i] > 0)
                                contaX++;
                        }
                        if (contaX > 2)
                        {
                            ClassPub.Progetto.PosizioniXGeofoni = xt_temp;
                            ClassPub.Progetto.PosizioniZGeofoni = zt_temp;
                        }
                    }
                    // If no positions were adopted, setPosizioneGeofoni is asked to fill
                    // PosizioniXGeofoni.
                    if (ClassPub.Progetto.PosizioniXGeofoni.Length == 0)
                    {
                        setPosizioneGeofoni();
                        double[] xt = ClassPub.Progetto.PosizioniXGeofoni;
                    }

                    // idend is the number of samples covering the acquisition duration. The ribbon
                    // value is in ms, /1000 gives seconds, dividing by the first trace's interval
                    // gives steps, and +1 adds the sample at time zero. For example, 500 ms at
                    // 0.00025 s gives 0.5/0.00025 = 2000, so 2001 samples. Array.Resize then
                    // truncates longer traces and pads shorter ones with zeros.
                    int idend = (int)(ClassUtility.Valr(ribbonNumericDurataAcquisizione.Value) / 1000 / ClassUtility.Valr(fle.Tracce[0].SAMPLE_INTERVAL)) + 1;
                    for (int f = 0; f < fle.Tracce.Count; f++)
                        Array.Resize(ref fle.Tracce[f].Samples, idend);
                }
            }
            catch (Exception ec)
            {
                // Any failure, such as a parse error, a trace-less file or a zero interval in the
                // cast, shows the message and returns false. fle may already have been replaced by
                // then.
                MessageBox.Show(ec.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information);
                return false;
            }


            return true;
        }

        /// <summary>
        /// TMaxTracce, in seconds, is the interval times the sample count of the first trace of the
        /// first file; 0.00025 × 2001 gives 0.50025 s. If that file or trace is missing, the
        /// exception sets the literal 200. The ribbon box then shows the value in ms, and if
        /// assigning it throws, the box shows its Maximum.
        /// </summary>
        void ImpostaParametriTracce()
        {
            try
            {
                ClassPub.Progetto.TMaxTracce = (float)ClassUtility.Valr(ClassPub.Progetto.fle[0].Tracce[0].SAMPLE_INTERVAL) * ClassPub.Progetto.fle[0].Tracce[0].Samples.Length;
            }
            catch (System.Exception)
            {
                ClassPub.Progetto.TMaxTracce = 200f;
            }
            try
            {
                ribbonNumericBoxTempoMaxVisualizzazioneTracce.Value = (decimal)(ClassPub.Progetto.TMaxTracce * 1000f);
            }
            catch (System.Exception)
            {
                ribbonNumericBoxTempoMaxVisualizzazioneTracce.Value = ribbonNumericBoxTempoMaxVisualizzazioneTracce.Maximum;
            }
        }

        /// <summary>
        /// Makes sure the shared jagged table AmplificazioneTracceSingolo has a row for shot
        /// _indexSel, with one gain per geophone, and resets that row to 1.0. A null table is
        /// created with _indexSel+1 rows (at least one), all filled with 1.0.
        /// </summary>
        void SetupAmplificazione()
        {
            double[] xt = ClassPub.Progetto.PosizioniXGeofoni;
            
            if (ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo == null)
            {
                ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo = new double[Math.Max(1, _indexSel + 1)][];
                for (int i = 0; i < ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo.Length; i++)
                    ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i] = Enumerable.Repeat(1.0, xt.Length).ToArray();
            }
            // When _indexSel lies past the last row, the table grows by exactly one row, and the
            // existing rows are copied through temp. So _indexSel may exceed the last index by at
            // most one; a larger jump leaves it out of range at the next assignment, which throws.
            if (_indexSel > ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo.Length - 1)
            {
                double[][] temp = new double[ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo.Length][];
                for (int i = 0; i < ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo.Length; i++)
                {
                    temp[i] = new double[ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i].Length];
                    for (int j = 0; j < ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i].Length; j++)
                    {
                        temp[i][j] = ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i][j];
                    }
                }
                ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo = new double[temp.Length + 1][];

                for (int i = 0; i < temp.Length; i++)
                {
                    ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i] = new double[temp[i].Length];
                    for (int j = 0; j < temp[i].Length; j++)
                    {
                        ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i][j] = temp[i][j];
                    }
                }
            }
            
            // The current shot's row is always rebuilt, so any gains set earlier for this shot are
            // reset to 1.
            ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel] = new double[xt.Length];
            for (int i = 0; i < xt.Length; i++)
            {
                ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel][i] = 1;
            }

        }
        /// <summary>
        /// Redraws the trace chart for shot _indexSel. It clears the series and shaded zones, then
        /// builds a wiggle polyline for every trace, or only the one chosen in the combo, with time
        /// in ms on Y and amplitude shifted around the geophone X. c1ComboVisTracce index 0 draws
        /// the raw fle data; any other index draws fleFiltrate. Any exception stops drawing
        /// silently and keeps what was already added.
        /// </summary>
        void DisegnaTracce()
        {

            try
            {
                float tMax = ClassPub.Progetto.TMaxTracce;
                c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList.Clear();
                c1ChartTracce.ChartArea.PlotArea.AlarmZones.Clear();
                // These guards test fleFiltrate even when the raw view is selected, so filtered
                // data must exist before anything is drawn.
                if (ClassPub.Progetto.fleFiltrate == null) return;
                if (_indexSel >= ClassPub.Progetto.fleFiltrate.Count)
                    return;
                if (ClassPub.Progetto.fleFiltrate[_indexSel].Tracce == null)
                    return;
                // dt comes from the first filtered trace and sets the time of every plotted
                // sample, while imax below uses each trace's own interval.
                double dt = ClassUtility.Valr(ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[0].SAMPLE_INTERVAL);

                double[] xt = ClassPub.Progetto.PosizioniXGeofoni;
                if (xt.Length == 0)
                {
                    setPosizioneGeofoni();
                    xt = ClassPub.Progetto.PosizioniXGeofoni;
                }
                double x = 0;
                // dxmin is the spacing between the first two geophones, so at least two positions
                // are needed; otherwise the exception exits. m = (dxmin - 0.5)/2 is the half-width
                // of a wiggle: a 2 m spacing gives m = 0.75.
                double dxmin = xt[1] - xt[0];
                double m = (dxmin - 0.5) / 2;// fattore
                double A = ClassOpzioniDisegno.Istanza().AmplificazioneTracce;
                double delay = 0;
                for (int n = 0; n < ClassPub.Progetto.fle[_indexSel].Tracce.Count; n++)
                {
                    try
                    {
                        // The delay is always read from trace 0, so every trace gets the same time
                        // shift; a value that cannot be read gives 0.
                        delay = ClassUtility.Valr(ClassPub.Progetto.fle[_indexSel].Tracce[0].DELAY);
                    }
                    catch (Exception)
                    { delay = 0; }
                    // The per-trace gain replaces A when the table exists and n is within row 0. A
                    // missing row for this shot gives 1. When the condition fails, A keeps the
                    // value set for the previous trace.
                    if (ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo != null && n < ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[0].Length)
                    {
                        try
                        {
                            A = ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[_indexSel][n];
                        }
                        catch (Exception)
                        {
                            A = 1;
                        }
                    }
                    // Combo index 0 means all traces; index k means trace k-1.
                    if (ribbonComboBoxVisualizzaTraccia.SelectedIndex == 0 ||		//Si sta disegnando un trasduttore specifico o tutti 
                        ribbonComboBoxVisualizzaTraccia.SelectedIndex == (n + 1))
                    {
                        // Traces without a geophone position are skipped.
                        if (n < xt.Length)
                        {
                            x = xt[n];

                            double[] a;
                            double[] b;
                            if (c1ComboVisTracce.SelectedIndex == 0)
                            {
                                if (ClassPub.Progetto.fle[_indexSel].Tracce == null)
                                    return;
                                float dxsample = (float)ClassUtility.Valr(ClassPub.Progetto.fle[_indexSel].Tracce[n].SAMPLE_INTERVAL);
                                // imax is the number of samples within tMax: 0.5 s / 0.00025 =
                                // 2000. It is clamped to the trace length when negative or too
                                // large.
                                Int32 imax = (int)(tMax / dxsample);
                                if (imax < 0 || imax > ClassPub.Progetto.fle[_indexSel].Tracce[n].Samples.Length)
                                    imax = ClassPub.Progetto.fle[_indexSel].Tracce[n].Samples.Length;
                                a = new double[imax];
                                b = new double[imax];
                                for (int i = 0; i < imax; i++)
                                {
                                    a[i] = ClassPub.Progetto.fle[_indexSel].Tracce[n].Samples[i];
                                }
                                // For VS waves, b holds the matching trace of fleVs2, drawn in
                                // blue. Otherwise b stays an array of zeros. The VS trace needs at
                                // least imax samples.
                                if (ClassPub.Progetto.TipoOnde == ETipoOnde.VS)
                                    if (ClassPub.Progetto.fleVs2 != null)
                                        if (ClassPub.Progetto.fleVs2[_indexSel].Tracce != null)
                                        {
                                            b = new double[imax];
                                            for (int i = 0; i < imax; i++)
                                            {
                                                b[i] = ClassPub.Progetto.fleVs2[_indexSel].Tracce[n].Samples[i];
                                            }
                                        }

                            
                            }
                            else
                            {
                                if (ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[n].Samples == null)
                                    return;
                                float dxsample = (float)ClassUtility.Valr(ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[n].SAMPLE_INTERVAL);
                                Int32 imax = (int)(tMax / dxsample);
                                if (imax < 0 || imax > ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[n].Samples.Length)
                                    imax = ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[n].Samples.Length;
                                a = new double[imax];
                                b = new double[imax];
                                for (int i = 0; i < imax; i++)
                                {
                                    a[i] = ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[n].Samples[i];
                                }

                                if (ClassPub.Progetto.TipoOnde == ETipoOnde.VS)
                                    if (ClassPub.Progetto.fleVs2Filtrate != null)
                                        if (ClassPub.Progetto.fleVs2Filtrate[_indexSel].Tracce != null)
                                        {
                                            b = new double[imax];
                                            for (int i = 0; i < imax; i++)
                                            {
                                                b[i] = ClassPub.Progetto.fleVs2Filtrate[_indexSel].Tracce[n].Samples[i];
                                            }
                                        }
                            }
                            // ymax is the largest sample, not the largest magnitude. Each point is
                            // x + sample × A × m / ymax: with x=10, m=0.75, A=2 and a sample of
                            // ymax/2, the point is at 10.75. b is scaled by a's ymax, so both
                            // components share one scale.
                            double ymax = a.Max();
                            PointF[] temp = new PointF[a.Length];
                            PointF[] temp2 = new PointF[b.Length];
                            double maxx = -1000;
                            for (int i = 0; i < a.Length; i++)
                            {
                                // Time in ms is (i·dt + delay)·1000; sample 2000 at 0.00025 s with
                                // no delay sits at 500 ms.
                                temp[i].Y = (float)(((i) * dt + delay) * 1000);
                                temp2[i].Y = (float)(((i) * dt + delay) * 1000);
                                float xt2 = (float)(x + (a[i]) * A * m / ymax);
                                // With truncation on, points are clipped to x±m. Because m is
                                // below half the spacing, a clipped trace never crosses into its
                                // neighbour's half of the gap.
                                if (checkBoxTroncaTracce.Checked)
                                {
                                    if (xt2 > x + m)
                                        xt2 = (float)(x + m);
                                    if (xt2 < x - m)
                                        xt2 = (float)(x - m);
                                }
                                temp[i].X = xt2;
                                // maxx is the largest absolute X coordinate of the polyline,
                                // measured on the chart axis, not from x.
                                if (Math.Abs(temp[i].X) > maxx)
                                    maxx = Math.Abs(temp[i].X);

                                xt2 = (float)(x + (b[i]) * A * m / ymax);
                                if (checkBoxTroncaTracce.Checked)
                                {
                                    if (xt2 > x + m)
                                        xt2 = (float)(x + m);
                                    if (xt2 < x - m)
                                        xt2 = (float)(x - m);
                                }
                                temp2[i].X = xt2;
                            }
                            // The first and last points are pinned to x, so the polyline starts
                            // and ends on the trace baseline, and the polygon built from this
                            // series closes on it.
                            temp[temp.Length - 1].X = (float)x;
                            temp[temp.Length - 1].X = (float)x;
                            temp2[temp.Length - 1].X = (float)x;
                            temp2[temp.Length - 1].X = (float)x;
                            temp[0].X = (float)x;
                            temp[0].X = (float)x;
                            temp2[0].X = (float)x;
                            temp2[0].X = (float)x;

                            C1.Win.C1Chart.ChartDataSeries cds = c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries();
                            cds.PointData.CopyDataIn(temp);
                            cds.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.None;
                            cds.LineStyle.Color = Color.Black;
                            cds.Label = "Traccia " + n;
                            cds.LegendEntry = false;
                            // The tag stores the 1-based trace number, the same numbering
                            // DisegnaPick uses for its series.
                            cds.Tag = (n + 1);


                            if (ClassPub.Progetto.TipoOnde == ETipoOnde.VS)
                                if (temp2.Length > 0)
                                {
                                    C1.Win.C1Chart.ChartDataSeries cds2 = c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries();
                                    cds2.PointData.CopyDataIn(temp2);
                                    cds2.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.None;
                                    cds2.LineStyle.Color = Color.Blue;
                                    cds2.Label = "Traccia " + n;
                                    cds2.LegendEntry = false;
                                    cds2.Tag = (n + 1);

                                }

                            // The shaded zone takes its polygon from the last added series, filled
                            // with the semi-wave colour at the project transparency as alpha. Its
                            // time extent runs from 0 to the last sample time.
                            C1.Win.C1Chart.AlarmZone alm = c1ChartTracce.ChartArea.PlotArea.AlarmZones.AddNewZone();
                            alm.BackColor = Color.FromArgb(ClassPub.Progetto.Trasparenza, ClassOpzioniDisegno.Istanza().ColoreSemionda);
                            alm.Shape = C1.Win.C1Chart.AlarmZoneShapeEnum.Polygon;
                            alm.PolygonData.PolygonSource = C1.Win.C1Chart.PolygonSourceEnum.SeriesData;
                            alm.PolygonData.SeriesIndex = (c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList.Count - 1);
                            alm.UpperExtent = temp[temp.Length - 1].Y;
                            alm.LowerExtent = 0;
                            // The near and far X extents limit the fill to the right side of x for
                            // Positiva and to the left side for Negativa; any other setting hides
                            // the zone.
                            if (ClassOpzioniDisegno.Istanza().EvidenziaOnda == EEvidenziaOnda.Positiva)
                            {
                                alm.NearExtent = x;
                                alm.FarExtent = x + maxx;
                                alm.Visible = true;
                            }
                            else if (ClassOpzioniDisegno.Istanza().EvidenziaOnda == EEvidenziaOnda.Negativa)
                            {
                                alm.NearExtent = x - maxx;
                                alm.FarExtent = x;
                                alm.Visible = true;
                            }
                            else
                                alm.Visible = false;


                            // For VS waves the zone is always hidden, regardless of the option
                            // above.
                            if (ClassPub.Progetto.TipoOnde == ETipoOnde.VS)
                                alm.Visible = false;

                        }
                    }
                }
                // Automatic limits are disabled so the ranges computed below stay fixed.
                this.c1ChartTracce.ChartArea.AxisX.AutoMax = false;
                this.c1ChartTracce.ChartArea.AxisX.AutoMin = false;
                this.c1ChartTracce.ChartArea.AxisY.AutoMax = false;
                this.c1ChartTracce.ChartArea.AxisY.AutoMin = false;
                float probx = (float)ClassUtility.Valr(textBoxPosizioneSorgente.Text);


                // The X range spans every shot's source position and every geophone, padded by one
                // spacing on each side. A nonzero XMin or XMax from the project overrides its
                // side.
                _minx = double.MaxValue;
                _maxx = double.MinValue;
                for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
                {
                    if (ClassPub.Progetto.pick[i].PosizioneSorgente < _minx)
                        _minx = ClassPub.Progetto.pick[i].PosizioneSorgente;
                    if (ClassPub.Progetto.pick[i].PosizioneSorgente > _maxx)
                        _maxx = ClassPub.Progetto.pick[i].PosizioneSorgente;
                }
                if (xt.Min() < _minx) _minx = xt.Min();
                if (xt.Max() > _maxx) _maxx = xt.Max();

                _minx -= dxmin;
                _maxx += dxmin;
                if (ClassPub.Progetto.XMin != 0)
                    _minx = ClassPub.Progetto.XMin;
                if (ClassPub.Progetto.XMax != 0)
                    _maxx = ClassPub.Progetto.XMax;
                // The Y range runs from 0 to tMax in ms.
                _miny = 0;
                _maxy = tMax * 1000;
                this.c1ChartTracce.ChartArea.AxisX.Compass = C1.Win.C1Chart.CompassEnum.North;
                this.c1ChartTracce.ChartArea.AxisX.Text = Lr(5042, "Posizione") + " [m]";//posizione [m]
                this.c1ChartTracce.ChartArea.AxisY.Text = Lr(1731, "Tempo") + " [ms]";//Tempo [ms]
                this.c1ChartTracce.ChartArea.AxisX.GridMinor.Visible = false;
                this.c1ChartTracce.ChartArea.AxisX.GridMajor.Visible = ClassPub.Progetto.GrigliaTRacce;
                this.c1ChartTracce.ChartArea.AxisY.GridMinor.Visible = ClassPub.Progetto.GrigliaTRacce;
                this.c1ChartTracce.ChartArea.AxisY.GridMajor.Visible = ClassPub.Progetto.GrigliaTRacce;
                // The Y axis is reversed, with Min set to _maxy and Max to 0, so time grows
                // downward from the top.
                this.c1ChartTracce.ChartArea.AxisY.Reversed = true;
                this.c1ChartTracce.ChartArea.AxisY.UnitMajor = 100;
                this.c1ChartTracce.ChartArea.AxisY.GridMajor.Spacing = 100;
                this.c1ChartTracce.ChartArea.AxisY.UnitMinor = 10;
                this.c1ChartTracce.ChartArea.AxisY.GridMinor.Spacing = 10;
                this.c1ChartTracce.ChartArea.AxisY.ScrollBar.Min = 0;
                this.c1ChartTracce.ChartArea.AxisY.ScrollBar.Max = this._maxy;
                this.c1ChartTracce.ChartArea.AxisY.ScrollBar.Visible = true;
                this.c1ChartTracce.ChartArea.AxisY.ScrollBar.Appearance = C1.Win.C1Chart.ScrollBarAppearanceEnum.Default;

                // The zoom percentage becomes the scrollbar scale: 200 gives 0.5, showing half the
                // time range at once.
                this.c1ChartTracce.ChartArea.AxisY.ScrollBar.Scale = 1.0 / (Convert.ToDouble(ribbonNumericBoxTimeZoom.Value) / 100.0);
                this.c1ChartTracce.ChartArea.AxisY.ScrollBar.ScaleMenuItems.Clear();


                // The X major unit equals the first geophone spacing, giving one tick per geophone
                // on an even spread.
                this.c1ChartTracce.ChartArea.AxisX.UnitMajor = Math.Abs(dxmin);

                this.c1ChartTracce.ChartArea.AxisY.Min = this._maxy;
                this.c1ChartTracce.ChartArea.AxisY.Max = this._miny;
                this.c1ChartTracce.ChartArea.AxisX.Min = _minx;
                this.c1ChartTracce.ChartArea.AxisX.Max = this._maxx;
                this.c1ChartTracce.Legend.Visible = true;
                AggiungiSorgetiGeofoni(c1ChartTracce, _indexSel);

            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Puts a red cross at (geophone X, picked time in ms) in Group1 for every shown trace of
        /// shot _indexSel whose time from getTime, called with the 1-based trace number, is
        /// positive. Zero or negative times draw nothing. Exceptions are ignored silently.
        /// </summary>
        void DisegnaPick()
        {
            try
            {
                this.c1ChartTracce.ChartGroups.Group1.ChartData.SeriesList.Clear();
                // These guards test fle, not fleFiltrate, so picks can be drawn without filtered
                // data.
                if (ClassPub.Progetto.fle == null) return;
                if (_indexSel >= ClassPub.Progetto.fle.Count)
                    return;
                if (ClassPub.Progetto.fle[_indexSel].Tracce == null)
                    return;
                float valp;
                for (int n = 0; n < ClassPub.Progetto.fle[_indexSel].Tracce.Count; n++)
                    if (ribbonComboBoxVisualizzaTraccia.SelectedIndex == 0 || ribbonComboBoxVisualizzaTraccia.SelectedIndex == (n + 1))
                    {
                        PointF[] tempx = new PointF[1];
                        double[] xt = ClassPub.Progetto.PosizioniXGeofoni;
                        valp = ClassPub.Progetto.pick[_indexSel].getTime(n + 1);
                        if (valp > 0)
                        {
                            C1.Win.C1Chart.ChartDataSeries cds = c1ChartTracce.ChartGroups.Group1.ChartData.SeriesList.AddNewSeries();
                            tempx[0].X = (float)(xt[n]);
                            // The pick time is in seconds and is multiplied by 1000 to match the
                            // ms Y axis; 0.042 s plots at 42.
                            tempx[0].Y = valp * 1000;
                            cds.PointData.CopyDataIn(tempx);
                            cds.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Cross;
                            cds.SymbolStyle.Color = Color.Red;
                            cds.SymbolStyle.Size = 8 * cds.SymbolStyle.Size;
                            cds.LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.None;
                            cds.Label = Lr(1731, "Tempo") + " " + valp.ToString() + "[s]";
                            cds.LegendEntry = false;
                            cds.Tag = (n + 1);

                        }
                        // AxisY2 copies the primary Y limits and orientation, so the Group1
                        // crosses line up with the traces. This only works after DisegnaTracce has
                        // set those limits.
                        this.c1ChartTracce.ChartArea.AxisY2.Min = this.c1ChartTracce.ChartArea.AxisY.Min;
                        this.c1ChartTracce.ChartArea.AxisY2.Max = this.c1ChartTracce.ChartArea.AxisY.Max;
                        this.c1ChartTracce.ChartArea.AxisY2.Reversed = true;

                    }
            }
            catch (Exception )
            {
            }
        }
    }
}
