/*
 * Handles the main window's ribbon commands and chart interaction for the project held in
 * ClassPub.Progetto, and exports its layer model. Both exports walk the Xg positions of the layer
 * returned by GetStratoProfondo, interpolate an elevation from the geophone X/Z arrays at each
 * position, and read layer thicknesses from each layer's Zg at the same index. EsportaEDP writes
 * one quoted key/value file per position through Write, and EsportaTxt writes a single
 * tab-separated table. Autopick and left clicks on c1ChartTracce add picks to the shot selected by
 * _indexSel, while clicks on c1ChartDromocrone add or remove breaks in a shot's pick list, which
 * the Paint handler then labels with segment velocities. Edits to picks or breaks end with
 * ClassUndoRedo.SalvaStato, and AssegnaOrdineTracce rewrites traces, geophone positions and picks
 * together so their indices stay aligned.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using C1.Win.C1Chart;
using C1.Win.C1List;
using Dormeto.WebBrowser;
using System.Linq;
using C1.Util.Licensing;
using FileStandard.SEG2;
using C1.Win.C1Ribbon;

namespace EasyRefract
{
    public partial class MDI : C1.Win.C1Ribbon.C1RibbonForm
    {
        private void Geodropbox_GeoDropBoxOpenEvent(object sender, string e)
        {
            // The second argument of Open is passed as an empty string, so only the path from the
            // event reaches it.
            Open(e, "");
        }

        private void RegisterUserStart()
        {
            // DEMO and TRIAL licences return before usage is recorded, so only the other versions
            // reach RegisterUseStart.
            if (ClassRegistrazione.VersionWP() == ClassRegistrazione.EVersion.DEMO || ClassRegistrazione.VersionWP() == ClassRegistrazione.EVersion.TRIAL)
                return;

            ClassUsoSoftware.RegisterUseStart();
        }

        #region Event click Nav Panel

        private void ribbonButtonInviaEmail_Click(object sender, EventArgs e)
        {
            String s = Lr(2817, "Allegare il file di lavoro?");

            bool allegaFileLavoro = false;
            // On Yes the open project is saved first, so the attached file matches what is on
            // screen.
            if (MessageBox.Show(s, Application.ProductName, MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                save(_fileAperto);
                allegaFileLavoro = true;
            }

            DialogSendEmail f = new DialogSendEmail();

            f.C1TextBoxDa.Value = ClassRegistrazione.LicenzaGPA_WP.Email;
            f.C1TextBoxOggetto.Value = Lr(827, "support") + " " + Application.ProductName + " ver. " + Application.ProductVersion;

            // The file is attached only if the user said Yes, a path is set, and that file exists
            // on disk. Otherwise the dialog opens with no attachment.
            if (allegaFileLavoro && _fileAperto.Length > 0)
            {
                if (File.Exists(_fileAperto))
                {
                    f.C1TextBoxFile.Value = Path.GetFileName(_fileAperto);
                    f.FileName = _fileAperto;
                }
            }
            // The body collects every error recorded in Program.ElencoErrori, one message and
            // stack trace each, separated by blank lines. With no recorded errors the body is just
            // two blank lines.
            string s_errore = "";
            if (Program.ElencoErrori.Count > 0)
            {
                s_errore += "\r\nErrors:\r\n";
                for (int i = 0; i < Program.ElencoErrori.Count; i++)
                {
                    s_errore += Program.ElencoErrori[i].Exception.Message + "\r\n\r\n" + Program.ElencoErrori[i].Exception.StackTrace + "\r\n\r\n";
                }
            }
            f.C1TextBoxCorpo.Value = "" + "\r\n\r\n" + s_errore;

            f.C1TextBoxCorpo.Focus();

            f.ShowDialog();
        }

        private void ribbonButtonEsporta_Click(object sender, EventArgs e)
        {
            // The export is blocked when FunzioneAbilitata reports the feature as unavailable.
            if (!ClassRegistrazione.FunzioneAbilitata())
                return;

            SaveFileDialog f = new SaveFileDialog();
            f.Filter = "EDP File (*.edp)|*.edp|Txt File (*.txt)|*.txt";
            if (f.ShowDialog() == DialogResult.OK)
            {
                // FilterIndex is 1-based and follows the order of the Filter string: 1 is .edp and
                // 2 is .txt.
                if (f.FilterIndex == 1)
                {
                    EsportaEDP(f.FileName);
                }
                else if (f.FilterIndex == 2)
                {
                    EsportaTxt(f.FileName);
                }
            }
        }

        #endregion

        /// <summary>
        /// Conversione di colore in intero lungo su 32 bit in formato Bgr.
        /// </summary>
        private long ColorToLong(Color Colore)
        {
            // Packs the channels with red in the low byte: pure red (255,0,0) gives 255, pure blue
            // gives 16711680, and White gives 16777215.
            return 65536 * Colore.B + (Colore.G) * 256 + Colore.R;
        }

        private void EsportaEDP(String FileName)
        {
            int prova = 0;
            FileInfo f = new FileInfo(FileName);
            // The per-position files go into a new folder next to the chosen file, named after it
            // without its extension. For example, C:\out\site.edp produces
            // C:\out\site\site_G1.edp, site_G2.edp, and so on.
            String dirName = f.Directory + "\\" + Path.GetFileNameWithoutExtension(f.FullName);

            Directory.CreateDirectory(dirName);

            // indBattuta is always ibattuta + 1. It numbers the output files from 1 and indexes
            // vetX as indBattuta - 1.
            int indBattuta = 1;
            // The Xg array of this layer sets how many files are written. Each layer's Zg is read
            // at the same index, so the arrays must be at least as long as vetX.
            ENomeStrato strato = ClassPub.Progetto.GetStratoProfondo();
            double[] vetX = ClassPub.Progetto.stratiGRM[(int)strato].Xg;
            double profPenetr = 0d;
            for (int ibattuta = 0; ibattuta < vetX.Length; ibattuta++)
            {
                FileName = dirName + "\\" + Path.GetFileNameWithoutExtension(f.FullName) + "_G" + indBattuta + ".edp";

                // The file is overwritten if it exists and closed at the end of each iteration.
                StreamWriter swfile = new StreamWriter(FileName, false);                
                float profondita = 0f;
                Write("EXPORT GRAFICI DELLE PENETROMETRIE PROVA NR.", "RIFRAZIONE Geofono n." + indBattuta.ToString("00"), ref swfile);
                Write("FILE", "RIFRAZIONE", ref swfile);

                // profondita is written here while still 0. The string form goes through Write's
                // quoted branch.
                Write("PROFONDITA' DELLA PROVA  ", profondita.ToString(), ref swfile);
                Write("PASSO DELLE LETTURE      ", "", ref swfile);
                Write("NUMERO DELLE LETTURE     ", "", ref swfile);
                Write("ESEGUITA IN DATA         ", ClassPub.Progetto.Data.ToString("dd/MM/yyyy"), ref swfile);
                Write("NOTE                     ", "", ref swfile);

                // Finds the geophone segment whose X range holds this position and interpolates Z
                // linearly between its two ends. If no segment matches, profPenetr keeps the value
                // from the previous position, starting at 0.
                for (int i = 0; i < ClassPub.Progetto.PosizioniXGeofoni.Length - 1; i++)
                {
                    if (vetX[indBattuta - 1] >= ClassPub.Progetto.PosizioniXGeofoni[i] && vetX[indBattuta - 1] < ClassPub.Progetto.PosizioniXGeofoni[i + 1])
                    {
                        profPenetr = ClassUtility.interpola(ClassPub.Progetto.PosizioniXGeofoni[i], ClassPub.Progetto.PosizioniZGeofoni[i],
                            ClassPub.Progetto.PosizioniXGeofoni[i + 1], ClassPub.Progetto.PosizioniZGeofoni[i + 1], vetX[indBattuta - 1]);
                        break;
                    }
                }

                // Plain profile coordinates are used only when both Latitudine and Longitudine are
                // empty strings. Otherwise both are parsed and converted through LLtoUTM.
                if (ClassPub.Progetto.Latitudine.Length == 0 && ClassPub.Progetto.Longitudine.Length == 0)
                {
                    double x = vetX[indBattuta - 1];
                    double y = 0f;
                    Write("COORDINATE PIANE         ", x + " " + y + " " + profPenetr, ref swfile); //L'asse x dei profili sismici parte da o)
                }
                else
                {
                    double y = 0;
                    double x = 0;
                    double lat = ClassUtility.Valr(ClassPub.Progetto.Latitudine);
                    double lon = ClassUtility.Valr(ClassPub.Progetto.Longitudine);
                    String fuso = "33T";

                    new ConversioniSysRiferimento.GeoConverter().LLtoUTM(23, lat, lon, ref y, ref x, ref fuso);


                    // The profile offset is added to the converted x value only. The converted y
                    // value is written unchanged.
                    x += vetX[indBattuta - 1];//L'asse x dei profili sismici parte da o)

                    Write("COORDINATE PIANE         ", x + " " + y + " " + profPenetr, ref swfile);
                }

                Write("SCALA IMPOSTA            ", "", ref swfile);
                Write("VALORE MAX SCALA IMPOSTA ", "", ref swfile);
                Write(" ", " ", ref swfile);
                Write("[LETTURE STRUMENTALI]", "", ref swfile);
                Write("VALORE MAX LETTURA", "", ref swfile);
                // ColorToLong returns a long, so Write takes the unquoted numeric branch and
                // writes 16777215.
                Write("COLORE PROVA", ColorToLong(Color.White), ref swfile);
                float spessore = 0;


                // The layer count is the enum value of the deepest layer plus one.
                prova = ((int)strato + 1);
                Write("NUMERO DEGLI STRATI    ", Convert.ToString(prova), ref swfile);

                profondita = 0f;

                // Each layer from Str2 to the deepest one writes its thickness at this position,
                // its colour, an optional hatch image and its properties.
                for (ENomeStrato s = ENomeStrato.Str2; s <= strato; s++)
                {
                    double[] pSpess = ClassPub.Progetto.stratiGRM[(int)s].Zg;
                    // spessore.ToString() is passed as a string, so Write quotes it and keeps the
                    // current culture's decimal separator. Numeric values, in contrast, have
                    // commas turned into dots.
                    spessore = (float)pSpess[ibattuta];

                    Write("SPESSORE DELLO STRATO ", spessore.ToString(), ref swfile);
                    profondita += spessore;
                    Write("COLORE DELLO STRATO ", ColorToLong(ClassPub.Progetto.stratiGRM[(int)s].Colore), ref swfile);
                    if (ClassPub.Progetto.stratiGRM[(int)s].Retino != null)
                    {
                        // GetTempFileName creates a .tmp file. The bitmap is then saved under that
                        // name with .bmp in its place, and that path is written to the file.
                        String path = Path.GetTempFileName().Replace(".tmp", ".bmp");
                        ClassPub.Progetto.stratiGRM[(int)s].Retino.Save(path, System.Drawing.Imaging.ImageFormat.Bmp);
                        Write("PATH RETINI ", path, ref swfile);
                    }
                    Write("DESCRIZIONE DELLO STRATO ", ClassPub.Progetto.stratiGRM[(int)s].Descrizione, ref swfile);
                    // Densita is scaled by 0.00980665 before writing, so 2000 becomes 19.6133.
                    Write("GAMMA", ClassPub.Progetto.stratiGRM[(int)s].Densita * 0.00980665d, ref swfile);
                    Write("POISSON", ClassPub.Progetto.stratiGRM[(int)s].Poisson, ref swfile);
                    Write("EY", ClassPub.Progetto.stratiGRM[(int)s].Ey, ref swfile);
                    Write("ED", ClassPub.Progetto.stratiGRM[(int)s].Ed, ref swfile);
                    Write("VS", ClassPub.Progetto.stratiGRM[(int)s].Vs, ref swfile);
                }
                // After the loop the deepest layer is written again as a closing record with a
                // fixed thickness of 10.
                spessore = 10f;
                Write("SPESSORE DELLO STRATO ", spessore.ToString(), ref swfile);
                Write("COLORE DELLO STRATO ", ColorToLong(ClassPub.Progetto.stratiGRM[(int)strato].Colore), ref swfile);
                if (ClassPub.Progetto.stratiGRM[(int)strato].Retino != null)
                {
                    String path = Path.GetTempFileName().Replace(".tmp", ".bmp");
                    ClassPub.Progetto.stratiGRM[(int)strato].Retino.Save(path, System.Drawing.Imaging.ImageFormat.Bmp);
                    Write("PATH RETINI ", path, ref swfile);
                }
                Write("DESCRIZIONE DELLO STRATO ", ClassPub.Progetto.stratiGRM[(int)strato].Descrizione, ref swfile);
                Write("GAMMA", ClassPub.Progetto.stratiGRM[(int)strato].Densita * 0.00980665d, ref swfile);
                Write("POISSON", ClassPub.Progetto.stratiGRM[(int)strato].Poisson, ref swfile);
                Write("EY", ClassPub.Progetto.stratiGRM[(int)strato].Ey, ref swfile);
                Write("ED", ClassPub.Progetto.stratiGRM[(int)strato].Ed, ref swfile);
                Write("VS", ClassPub.Progetto.stratiGRM[(int)strato].Vs, ref swfile);

                indBattuta++;
                swfile.Close();
            }


        }

        /// <summary>
        /// Writes one tab-separated row per Xg position of the deepest layer, listing the surface
        /// elevation followed by the elevation at the bottom of each layer.
        /// </summary>
        private void EsportaTxt(String FileName)
        {
            int indBattuta = 1;
            ENomeStrato strato = ClassPub.Progetto.GetStratoProfondo();
            double[] vetX = ClassPub.Progetto.stratiGRM[(int)strato].Xg;
            double profPenetr = 0d;

            StreamWriter swfile = new StreamWriter(FileName, false);
            String s = "";

            // The header always names five layer columns. Each row holds as many layer columns as
            // there are layers from Str2 to the deepest, so the two can differ in length.
            s = string.Format("Channel {0} X {0} Y {0} Z {0} Layer 1 [m] {0} Layer 2 [m] {0} Layer 3 [m] {0} Layer 4 [m] {0} Layer 5 [m] {0}", "\t");

            swfile.WriteLine(s);

            for (int ibattuta = 0; ibattuta < vetX.Length; ibattuta++)
            {
                for (int i = 0; i < ClassPub.Progetto.PosizioniXGeofoni.Length - 1; i++)
                {
                    // The default is the Z of the last geophone. It is reset on every pass and
                    // kept only when no segment contains the position.
                    profPenetr = ClassPub.Progetto.PosizioniZGeofoni[ClassPub.Progetto.PosizioniZGeofoni.Length - 1];

                    if (vetX[indBattuta - 1] >= ClassPub.Progetto.PosizioniXGeofoni[i] && vetX[indBattuta - 1] < ClassPub.Progetto.PosizioniXGeofoni[i + 1])
                    {
                        profPenetr = ClassUtility.interpola(ClassPub.Progetto.PosizioniXGeofoni[i], ClassPub.Progetto.PosizioniZGeofoni[i],
                            ClassPub.Progetto.PosizioniXGeofoni[i + 1], ClassPub.Progetto.PosizioniZGeofoni[i + 1], vetX[indBattuta-1]);
                        break;
                    }
                }

                double x = vetX[indBattuta - 1];
                double y = 0f;
                // Row columns are the 0-based position index, X, a fixed 0 for Y, and the
                // elevation with one decimal.
                s = string.Format("{1}{0}{2}{0}{3}{0}{4}", new object[] { "\t", ibattuta, x, y, profPenetr.ToString("0.0") });

                // Each layer's thickness at this position is subtracted in turn. For example,
                // elevation 100.0 with thicknesses 3.5 and 6.2 writes 100.0, 96.5 and 90.3.
                for (ENomeStrato s1 = ENomeStrato.Str2; s1 <= strato; s1++)
                {
                    double[] pSpess = ClassPub.Progetto.stratiGRM[(int)s1].Zg;
                    profPenetr -= (float)pSpess[ibattuta];
                    s += string.Format("{0}{1}", "\t", profPenetr.ToString("0.0"));
                }

                indBattuta++;
                swfile.WriteLine(s);
            }

            swfile.Close();
        }

        /// <summary>
        /// Writes one line per call: the key in double quotes, a comma, then the value. The value
        /// must not be null, because GetType is called on it.
        /// </summary>
        private void Write(String s1, object s2, ref StreamWriter wr)
        {
            String Type = s2.GetType().ToString();

            // int, long, float and double values are written without quotes, with every comma
            // turned into a dot. For example, 1,5 under a comma-decimal culture becomes 1.5.
            if (Type == typeof(System.Int32).ToString()
                || Type == typeof(System.Int64).ToString()
                || Type == typeof(System.Single).ToString()
                || Type == typeof(System.Double).ToString()
                )
            {
                wr.WriteLine("\"" + s1 + "\"" + "," + s2.ToString().Replace(",", "."));
            }

            // Strings are written inside double quotes as they are. A value of any type other than
            // these five writes nothing.
            if (Type == typeof(System.String).ToString())
            {
                wr.WriteLine("\"" + s1 + "\"" + "," + "\"" + s2.ToString() + "\"");
            }
        }

        /// <summary>
        /// Places one automatic pick per geophone on the selected shot at the sample where the
        /// energy after it most exceeds the energy before it, searching only up to the time limit.
        /// </summary>
        private void Autopick()
        {
            // Both ribbon fields are read in milliseconds and stored in seconds, so 200 becomes
            // 0.2.
            _tMaxAutopick = ClassUtility.Valr(ribbonTextBoxTmaxPick.Text) / 1000;
            _durataFinestraAutopick = ClassUtility.Valr(ribbonTextBoxLarghezzaFinestraPick.Text) / 1000;
            double[] y;
            double[] xPosGeofoni = ClassPub.Progetto.PosizioniXGeofoni;
            for (int i = 0; i < xPosGeofoni.Length; i++)
            {
                // The raw traces are used when the combo is at index 0 or no filtered set exists
                // for this shot. Otherwise the filtered traces are used. The samples are copied,
                // so the project data is not changed.
                if (c1ComboVisTracce.SelectedIndex == 0 || _indexSel >= ClassPub.Progetto.fleFiltrate.Count)
                {
                    y = new double[ClassPub.Progetto.fle[_indexSel].Tracce[i].Samples.Length];
                    Array.Copy(ClassPub.Progetto.fle[_indexSel].Tracce[i].Samples, y, y.Length);
                }
                else
                {
                    y = new double[ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[i].Samples.Length];
                    Array.Copy(ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[i].Samples, y, y.Length);
                }
                // The sample interval always comes from the raw trace, even when filtered samples
                // are analysed.
                double Dt = ClassUtility.Valr(ClassPub.Progetto.fle[_indexSel].Tracce[i].SAMPLE_INTERVAL);

                // The window length is converted to samples: 10 ms at Dt = 0.0005 s gives n = 20.
                int n = (int)(_durataFinestraAutopick / Dt);
                double t = _tMaxAutopick;
                double sum1 = 0, sum2 = 0;
                double[] R1 = new double[y.Length];
                int indPick = 0;
                double maxEn = 0;
                // j stays at least n samples from either end so both windows fit. Samples later
                // than the time limit are skipped, so with t = 0.2 and Dt = 0.0005 only j up to
                // 400 is tested.
                for (int j = n; j < y.Length - n; j++)
                {
                    if (j * Dt > t) continue;
                    sum1 = 0;
                    sum2 = 0;

                    // The after-window sums the n - 1 samples from j+1 to j+n-1. The before-window
                    // sums the n samples from j-n to j-1.
                    for (int k = j + 1; k < j + n; k++)
                        sum1 += y[k] * y[k];

                    for (int k = j - n; k < j; k++)
                        sum2 += y[k] * y[k];

                    // When the before-window is all zeros, the ratio is infinity, or NaN if both
                    // windows are zero. Infinity wins the maximum, and NaN never does.
                    R1[j] = sum1 / sum2;
                    if (R1[j] > maxEn)
                    {
                        maxEn = R1[j];
                        indPick = j;
                    }
                }
                // indPick stays 0 when no ratio exceeds zero, and then no pick is added for that
                // geophone. Picks store time in seconds, the 1-based trace number and the geophone
                // X.
                if (indPick > 0)
                    ClassPub.Progetto.pick[_indexSel].Add(indPick * Dt, i + 1, xPosGeofoni[i]);
            }

            ClassUndoRedo.SalvaStato();
        }

        private void setRibbonButtoVerione()
        {
            // The label shows product name and version. DEMO and TRIAL append a trial marker, with
            // TRIAL also showing CountDown, and BASIC appends its own marker. Any other version
            // appends nothing.
            string s = "Contoso " + Application.ProductName + " " + Application.ProductVersion;
            switch (ClassRegistrazione.VersionWP())
            {
                case ClassRegistrazione.EVersion.DEMO: s += " (TRIAL)"; break;
                case ClassRegistrazione.EVersion.BASIC: s += " (BASIC)"; break;
                case ClassRegistrazione.EVersion.TRIAL: s = s + " (TRIAL: " + ClassRegistrazione.LicenzaGPA_WP.CountDown.ToString() + ")"; break;
            }
            RibbonLabelVersione.Text = s + "    ";
        }

        private void c1FlexGrid1_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// The series Tag holds the 1-based shot number, and this method returns it as a 0-based
        /// index. A miss, a series without a Tag, or any chart error returns -1.
        /// </summary>
        private int getIndexVettoreScoppi(int x, int y)
        {
            try
            {
                int seriesIndex = -1;
                int pointIndex = -1;
                // Hit-tests the pixel against the lines of Group1 and returns the series and point
                // under it.
                c1ChartDromocrone.ChartGroups.Group1.CoordToSeriesIndex(x, y, PlotElementEnum.Lines, ref seriesIndex, ref pointIndex);
                if (seriesIndex == -1) return -1;
                if (c1ChartDromocrone.ChartGroups.Group1.ChartData.SeriesList[seriesIndex].Tag == null) return -1;
                int n = (int)c1ChartDromocrone.ChartGroups.Group1.ChartData.SeriesList[seriesIndex].Tag - 1;
                return n;

            }
            catch (Exception)
            {
                return -1;
            }
        }


        /// <summary>
        /// newOrder[j] is the new rank of the trace now at position j. Traces are rebuilt in
        /// ascending rank, and each trace takes its geophone X and Z and its pick along with it. A
        /// rank that nobody holds is skipped. When two traces share a rank, only the first one is
        /// kept.
        /// </summary>
        private void AssegnaOrdineTracce(int[] newOrder)
        {
            // Every trace is cloned before the lists are cleared, because the lists are rebuilt
            // from these copies.
            FileStandard.SEG2.ClassTracciaSeg2[] vettC = new FileStandard.SEG2.ClassTracciaSeg2[ClassPub.Progetto.fle[_indexSel].Tracce.Count];
            FileStandard.SEG2.ClassTracciaSeg2[] vettCFiltrate = new FileStandard.SEG2.ClassTracciaSeg2[ClassPub.Progetto.fle[_indexSel].Tracce.Count];
            List<double> vettX = new List<double>();
            List<double> vettZ = new List<double>();
            List<Node> vettPick = new List<Node>();
            // A filtered set exists for the selected shot only when its index is below the count
            // of fleFiltrate. Only then is that set reordered too.
            bool conFiltrate = _indexSel < ClassPub.Progetto.fleFiltrate.Count;

            for (int i = 0; i < newOrder.Length; i++)
            {
                vettC[i] = ClassClone.Clone(ClassPub.Progetto.fle[_indexSel].Tracce[i]);
                if (conFiltrate)
                    vettCFiltrate[i] = ClassClone.Clone(ClassPub.Progetto.fleFiltrate[_indexSel].Tracce[i]);
            }
            ClassPub.Progetto.fle[_indexSel].Tracce.Clear();
            if (conFiltrate)
                ClassPub.Progetto.fleFiltrate[_indexSel].Tracce.Clear();
            int min = newOrder.Min();
            int max = newOrder.Max();

            // Walks the ranks from lowest to highest and takes the first trace holding each rank.
            // For example, newOrder {2,0,1} gives the old traces 1, 2, 0 in that order.
            for (int i = min; i <= max; i++)
            {
                for (int j = 0; j < newOrder.Length; j++)
                {
                    if (newOrder[j] == i)
                    {
                        ClassPub.Progetto.fle[_indexSel].Tracce.Add(ClassClone.Clone(vettC[j]));
                        if (conFiltrate)
                            ClassPub.Progetto.fleFiltrate[_indexSel].Tracce.Add(ClassClone.Clone(vettCFiltrate[j]));
                        vettX.Add(ClassPub.Progetto.PosizioniXGeofoni[j]);
                        vettZ.Add(ClassPub.Progetto.PosizioniZGeofoni[j]);
                        foreach (Node n in ClassPub.Progetto.pick[_indexSel].List.Where(p => p.trkId == j + 1))
                            vettPick.Add(new Node(n.Time, vettX.Count, n.X) { StratoID = n.StratoID });
                        break;
                    }
                }
            }
            ClassPub.Progetto.PosizioniXGeofoni = vettX.ToArray();
            ClassPub.Progetto.PosizioniZGeofoni = vettZ.ToArray();
            ClassPub.Progetto.pick[_indexSel].List = vettPick;
            // Each pick takes the position of its trace, by its trace number.
            for (int k = 0; k < ClassPub.Progetto.pick.Count; k++)
            {
                for (int m = 0; m < ClassPub.Progetto.pick[k].List.Count; m++)
                {
                    // Picks of every shot read the new position arrays by trkId - 1. A trkId above
                    // the new array length would fall outside them.
                    ClassPub.Progetto.pick[k].List[m].X = ClassPub.Progetto.PosizioniXGeofoni[ClassPub.Progetto.pick[k].List[m].trkId - 1];
                    ClassPub.Progetto.pick[k].List[m].Z = ClassPub.Progetto.PosizioniZGeofoni[ClassPub.Progetto.pick[k].List[m].trkId - 1];
                }
            }
            // The grid and charts are redrawn from the rebuilt lists.
            ToGrid();
            ridisegna();
        }

        private void c1Chart1_MouseDown(object sender, MouseEventArgs e)
        {
            // A right click returns here in every context, before any other step.
            if (e.Button == MouseButtons.Right)
                return;

            // The project is marked modified on every non-right click, even when the click changes
            // nothing.
            _fileModificato = true;
            // The shot under the cursor on c1ChartDromocrone, or -1 if none, is shared by the
            // break-editing cases below.
            int indiceScoppio = getIndexVettoreScoppi(e.X, e.Y);

            switch (_contesto)
            {
                case EContesto.importazioneTracce:
                    if (!ClassRegistrazione.FunzioneAbilitata())
                        return;

                    if (e.Button == MouseButtons.Left)
                    {
                        double xDati = -1d;
                        double yDati = -1d;
                        // The current screen mouse position is converted to c1ChartTracce client
                        // coordinates, not taken from the event's X and Y.
                        Point p = Control.MousePosition;
                        p = c1ChartTracce.PointToClient(p);
                        if (c1ChartTracce.ChartGroups.Group0.CoordToDataCoord(p.X, p.Y, ref xDati, ref yDati))
                        {
                            int seriesIndex = -1;
                            int pointIndex = -1;
                            c1ChartTracce.ChartGroups.Group0.CoordToSeriesIndex(p.X, p.Y, PlotElementEnum.Lines, ref seriesIndex, ref pointIndex);
                            // The click is ignored unless it hits a line series with a point index
                            // of at most 100 and a Tag holding the trace number.
                            if (seriesIndex == -1 || pointIndex > 100)
                                return;
                            if (c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList[seriesIndex].Tag == null)
                                return;
                            int traccia = (int)c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList[seriesIndex].Tag;
                            // The Y data value is divided by 1000, so 250 becomes a pick at 0.25.
                            ClassPub.Progetto.pick[_indexSel].Add(yDati / 1000d, traccia);
                            ToGrid();
                            DisegnaPick();
                            ClassUndoRedo.SalvaStato();
                            return;
                        }
                    }
                    break;

                case EContesto.inserisciRette:
                    if (e.Button == MouseButtons.Right)
                    {
                        _contesto = EContesto.inserisciRette;
                        return;
                    }
                    if (e.Button == MouseButtons.Left)
                    {
                        float xDati = 0f;
                        float yDati = 0f;
                        c1ChartDromocrone.ChartGroups.Group1.CoordToDataCoord(e.X, e.Y, ref xDati, ref yDati);
                        if (indiceScoppio < 0)
                            return;
                        // A break is added only where none exists at this X. The starting layer
                        // comes from the combo, with index 0 giving 1.
                        if (!ClassPub.Progetto.pick[indiceScoppio].findInterruzione(xDati))
                        {
                            ClassPub.Progetto.pick[indiceScoppio].StratoIniziale = comboBoxStratoIniziale.SelectedIndex + 1;
                            ClassPub.Progetto.pick[indiceScoppio].AddInterruzione(xDati);
                            DisegnaDromocrone();
                            ClassUndoRedo.SalvaStato();
                            return;
                        }
                    }
                    break;

                case EContesto.eliminaRette:
                    if (e.Button == MouseButtons.Right)
                    {
                        _contesto = EContesto.inserisciRette;
                        return;
                    }
                    if (e.Button == MouseButtons.Left)
                    {
                        float xDati = 0f;
                        float yDati = 0f;
                        c1ChartDromocrone.ChartGroups.Group1.CoordToDataCoord(e.X, e.Y, ref xDati, ref yDati);
                        if (indiceScoppio < 0)
                            return;
                        // A break is removed only if one exists at the clicked X. Otherwise
                        // nothing changes and no undo state is saved.
                        if (ClassPub.Progetto.pick[indiceScoppio].findInterruzione(xDati))
                        {
                            ClassPub.Progetto.pick[indiceScoppio].RemoveInterruzione(xDati);
                            DisegnaDromocrone();
                            ClassUndoRedo.SalvaStato();
                            return;
                        }
                    }
                    break;

                case EContesto.spostaRette:
                    // The selection state is cleared on every click. A left click then records the
                    // shot under the cursor in indexScoppioMouse, and the state is saved for undo.
                    isel = -1;
                    indexScoppioMouse = -1;
                    if (e.Button == MouseButtons.Right)
                    {
                        _contesto = EContesto.inserisciRette;
                        DisegnaDromocrone();
                        return;
                    }
                    if (e.Button == MouseButtons.Left)
                    {
                        indexScoppioMouse = getIndexVettoreScoppi(e.X, e.Y);
                    }
                    ClassUndoRedo.SalvaStato();
                    break;

                default:
                    return;
            }
        }

        private void c1Chart1_Paint(object sender, PaintEventArgs e)
        {
            // Any exception while painting is caught and ignored, so a failure leaves the chart
            // without overlays.
            try
            {
                int x1 = 0;
                int y1 = 0;
                int x2 = 0;
                int y2 = 0;
                Pen pen = new Pen(Color.Black);
                pen.Width = 2f;

                switch (_contesto)
                {
                    case EContesto.importazioneTracce:
                        {
                            // -1 in both pixel fields means no mouse position is recorded, so
                            // nothing is drawn.
                            if (_xMovePix == -1 && _yMovePix == -1)
                                return;

                            int xPixMin = 0;
                            int xPixMax = 0;
                            int yPixMin = 0;
                            int yPixMax = 0;
                            double xMin = c1ChartTracce.ChartArea.AxisX.Min;
                            double xMax = c1ChartTracce.ChartArea.AxisX.Max;
                            double yMin = c1ChartTracce.ChartArea.AxisY.Min;
                            double yMax = c1ChartTracce.ChartArea.AxisY.Max;
                            c1ChartTracce.ChartGroups.Group0.DataCoordToCoord(xMin, yMin, ref xPixMin, ref yPixMin);
                            c1ChartTracce.ChartGroups.Group0.DataCoordToCoord(xMax, yMax, ref xPixMax, ref yPixMax);
                            // A horizontal guide line is drawn across the plot at the mouse's Y,
                            // only while the mouse's data point lies inside both axis ranges.
                            if (_xMoveUser >= xMin && _xMoveUser <= xMax && _yMoveUser >= yMin && _yMoveUser <= yMax)
                            {
                                e.Graphics.DrawLine(Pens.Black, xPixMin, _yMovePix, xPixMax, _yMovePix);
                            }
                        }
                        break;

                    case EContesto.inserisciRette:
                    case EContesto.eliminaRette:
                    case EContesto.spostaRette:
                        {
                            int primaBattuta = 0;
                            int ultimaBattuta = ClassPub.Progetto.pick.Count;
                            Color coloreSfondo = Color.FromArgb(200, Color.White);
                            Color coloreSfondoRallentamento = Color.FromArgb(200, Color.Yellow);
                            Color coloreBordo = Color.FromArgb(150, Color.Green);
                            Color coloreBordoRallentamento = Color.FromArgb(128, Color.Red);
                            Brush brushSfondo = new SolidBrush(coloreSfondo);
                            Brush brushSfondoRallentamento = new SolidBrush(coloreSfondoRallentamento);
                            Pen penBordo = new Pen(coloreBordo);
                            penBordo.Width = 2f;
                            Pen penBordoRallentamento = new Pen(coloreBordoRallentamento);
                            penBordoRallentamento.Width = 2f;
                            double velocitaPrecedente = -1d;

                            // Combo index 0 shows every shot, and index k shows only shot k-1.
                            // With no selection (index -1), primaBattuta is -2 and ultimaBattuta
                            // is -1, so painting stops.
                            if (ribbonComboBoxBattute.SelectedIndex != 0)
                            {
                                primaBattuta = ribbonComboBoxBattute.SelectedIndex - 1;
                                ultimaBattuta = primaBattuta + 1;
                            }
                            if (ultimaBattuta == -1)
                                return;

                            for (int ib = primaBattuta; ib < ultimaBattuta; ib++)
                            {
                                ClassPick pick = ClassPub.Progetto.pick[ib];
                                if (!pick.Enabled)
                                    continue;

                                for (int verso = 0; verso < 2; verso++)
                                {
                                    velocitaPrecedente = -1d;
                                    int direzione = 0;
                                    List<Node> vertici = new List<Node>();
                                    double[] vettX;
                                    double[] vettT;

                                    // Type combo index 0 labels both directions, 1 labels only
                                    // direction 0, and 2 labels only direction 1. Direction 1's
                                    // vertices are reversed before use.
                                    if ((ribbonComboBoxTipoDromocrone.SelectedIndex == 0 || ribbonComboBoxTipoDromocrone.SelectedIndex == 1) && verso == 0)
                                    {
                                        direzione = 0;
                                        vertici = pick.VerticiRegressione(direzione, out vettX, out vettT);
                                    }
                                    else if ((ribbonComboBoxTipoDromocrone.SelectedIndex == 0 || ribbonComboBoxTipoDromocrone.SelectedIndex == 2) && verso == 1)
                                    {
                                        direzione = 1;
                                        vertici = pick.VerticiRegressione(direzione, out vettX, out vettT);
                                        vertici.Reverse();
                                    }

                                    Font fontGrassetto = new Font(this.Font, FontStyle.Bold);
                                    if (vertici.Count > 0)
                                    {
                                        x1 = 0;
                                        y1 = 0;
                                        x2 = 0;
                                        y2 = 0;
                                        for (int iv = 0; iv < vertici.Count - 1; iv++)
                                        {
                                            if (direzione == 0)
                                                pen.Color = ClassOpzioniDisegno.Istanza().getColoreStrato(vertici[iv + 1].StratoID);
                                            else
                                                pen.Color = ClassOpzioniDisegno.Istanza().getColoreStrato(vertici[iv].StratoID);

                                            // Labels are drawn only while both the Dromocrone and
                                            // the Velocita drawing options are on.
                                            if (!ClassOpzioniDisegno.Istanza().Dromocrone || !ClassOpzioniDisegno.Istanza().Velocita)
                                                continue;

                                            c1ChartDromocrone.ChartGroups.Group0.DataCoordToCoord(vertici[iv].X, vertici[iv].Time, ref x1, ref y1);
                                            c1ChartDromocrone.ChartGroups.Group0.DataCoordToCoord(vertici[iv + 1].X, vertici[iv + 1].Time, ref x2, ref y2);

                                            float velocita;
                                            // First-layer segments use the shot's first-layer
                                            // velocity for this direction. Other segments use
                                            // distance over time between their vertices, so X
                                            // 10→30 over Time 0.02→0.03 gives 2000 m/s.
                                            if (vertici[iv].StratoID == ENomeStrato.Str1)
                                                velocita = (float)pick.velocitaPrimoStrato(verso);
                                            else
                                                velocita = (float)((vertici[iv + 1].X - vertici[iv].X) / (vertici[iv + 1].Time - vertici[iv].Time));

                                            float xMedio = (x2 + x1) / 2;
                                            float yMedio = (y2 + y1) / 2;
                                            Pen penEtichetta = penBordo;
                                            Brush brushEtichetta = brushSfondo;
                                            // A segment slower in absolute value than the previous
                                            // one in the same direction gets the yellow fill and
                                            // red border. The comparison restarts for each
                                            // direction.
                                            if (velocitaPrecedente != -1d && Math.Abs(velocita) < Math.Abs(velocitaPrecedente))
                                            {
                                                penEtichetta = penBordoRallentamento;
                                                brushEtichetta = brushSfondoRallentamento;
                                            }
                                            velocitaPrecedente = velocita;

                                            // A NaN velocity is skipped only after becoming the
                                            // previous value. The next segment is therefore never
                                            // highlighted, because comparisons with NaN are false.
                                            if (float.IsNaN(velocita))
                                                continue;

                                            string testo = Math.Abs(velocita).ToString("0.0") + " [m/s]";
                                            SizeF dimensione = e.Graphics.MeasureString(testo, fontGrassetto);
                                            // The pixel slope takes screen Y as growing downward.
                                            // For a flat segment in direction 0 the slope is +0,
                                            // 1/0 gives +infinity, atan gives 90 degrees, and the
                                            // rotation is 0, so the text stays level.
                                            float angolo = (float)(-y2 + y1) / (float)(x2 - x1);
                                            angolo = (float)(Math.Atan(1f / angolo) * 180d / Math.PI);

                                            e.Graphics.TranslateTransform(xMedio, yMedio);
                                            if (verso == 0)
                                                e.Graphics.RotateTransform(angolo - 90f);
                                            else
                                                e.Graphics.RotateTransform(angolo + 90f);

                                            Rectangle rettangolo = new Rectangle((int)(-dimensione.Width / 2f), (int)(-dimensione.Height / 2f), (int)dimensione.Width, (int)dimensione.Height);
                                            e.Graphics.FillRectangle(brushEtichetta, rettangolo);
                                            e.Graphics.DrawRectangle(penEtichetta, rettangolo);
                                            e.Graphics.DrawString(testo, fontGrassetto, Brushes.Black, new PointF(-dimensione.Width / 2f, -dimensione.Height / 2f));

                                            // The rotation and then the translation are undone in
                                            // reverse order, so the next label starts from the
                                            // original coordinate system.
                                            if (verso == 0)
                                                e.Graphics.RotateTransform(-angolo + 90f);
                                            else
                                                e.Graphics.RotateTransform(-angolo - 90f);
                                            e.Graphics.TranslateTransform(-xMedio, -yMedio);
                                        }
                                    }
                                }
                            }
                        }
                        break;
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Orders nodes by ascending trkId and returns 0 for equal track ids, as a
        /// Comparison&lt;Node&gt; expects.
        /// </summary>
        private static int CompareByTrackId(Node x, Node y)
        {
            if (x.trkId > y.trkId)
                return 1;
            if (x.trkId < y.trkId)
                return -1;
            return 0;
        }
    }
}
