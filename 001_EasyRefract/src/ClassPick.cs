using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;

namespace EasyRefract
{
    /// <summary>
    /// The first arrivals picked for one shot, its source position and the breaks that split its
    /// travel-time curve into layers. Geophones right of the source (X &gt;= source) make the
    /// direct branch (0), those left of it the reverse branch (1). Each branch is read from the
    /// source outwards: the picks up to the first break belong to the shot's starting layer, the
    /// next ones to the layer below, and a pick lying on a break to both (code 12, 23, ...).
    /// </summary>
    [Serializable]
    public class ClassPick
    {
        private List<Node> _list = new List<Node>();
        private List<double> _interruzioni = new List<double>();
        private int _stratoIniziale = 1;

        public double PosizioneSorgente;
        public double PosizioneSorgenteZ;
        public bool EscludiSorgenteNellaRegressione;
        public bool Enabled = true;
        public int ShotID;
        public Color Colore;

        public List<Node> List
        {
            get { return _list; }
            set { _list = value; }
        }

        /// <summary>
        /// Layer (1-based) of the picks nearest the source.
        /// </summary>
        public int StratoIniziale
        {
            get { return _stratoIniziale; }
            set
            {
                _stratoIniziale = value < 1 ? 1 : value;
                setupInterruzioni();
            }
        }

        #region picks

        /// <summary>
        /// Sets the pick of trace trkId (1-based), at the geophone of that trace.
        /// </summary>
        public void Add(double time, int trkId)
        {
            double[] x = ClassPub.Progetto != null ? ClassPub.Progetto.PosizioniXGeofoni : new double[0];
            Add(time, trkId, trkId - 1 < x.Length && trkId > 0 ? x[trkId - 1] : 0);
        }

        public void Add(double time, int trkId, double x)
        {
            if (Modify(time, trkId, x))
                return;
            _list.Add(new Node(time, trkId, x));
            _list.Sort((a, b) => a.trkId.CompareTo(b.trkId));
            setupInterruzioni();
        }

        /// <summary>
        /// Changes the pick of trace trkId; false when the trace has none.
        /// </summary>
        public bool Modify(double time, int trkId, double x)
        {
            foreach (Node n in _list)
            {
                if (n.trkId == trkId)
                {
                    n.Time = time;
                    n.X = x;
                    setupInterruzioni();
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Time of the pick of trace trkId, 0 when the trace has none.
        /// </summary>
        public float getTime(int trkId)
        {
            foreach (Node n in _list)
                if (n.trkId == trkId)
                    return (float)n.Time;
            return 0;
        }

        public void setDirettiInversi()
        {
            foreach (Node n in _list)
                n.Inverso = n.X < PosizioneSorgente;
        }

        public ClassPick Clone()
        {
            return ClassClone.Clone(this);
        }

        #endregion

        #region interruzioni

        /// <summary>
        /// Half the smallest distance between two picks: a break is found within it.
        /// </summary>
        private double Tolleranza()
        {
            double d = double.MaxValue;
            List<double> xs = _list.Select(n => n.X).OrderBy(v => v).ToList();
            for (int i = 1; i < xs.Count; i++)
                if (xs[i] - xs[i - 1] > 0 && xs[i] - xs[i - 1] < d)
                    d = xs[i] - xs[i - 1];
            return d == double.MaxValue ? 1 : d / 2;
        }

        private int IndiceInterruzione(double x)
        {
            double tol = Tolleranza();
            int best = -1;
            for (int i = 0; i < _interruzioni.Count; i++)
                if (Math.Abs(_interruzioni[i] - x) <= tol && (best == -1 || Math.Abs(_interruzioni[i] - x) < Math.Abs(_interruzioni[best] - x)))
                    best = i;
            return best;
        }

        /// <summary>
        /// X of the pick nearest x: a break lies on a pick, which ends one line and starts the next.
        /// </summary>
        private double PickVicino(double x)
        {
            if (_list.Count == 0)
                return x;
            return _list.OrderBy(n => Math.Abs(n.X - x)).First().X;
        }

        public bool findInterruzione(double x)
        {
            return IndiceInterruzione(x) >= 0;
        }

        public void AddInterruzione(double x)
        {
            double xp = PickVicino(x);
            if (!_interruzioni.Contains(xp))
                _interruzioni.Add(xp);
            setupInterruzioni();
        }

        public void RemoveInterruzione(double x)
        {
            int i = IndiceInterruzione(x);
            if (i >= 0)
                _interruzioni.RemoveAt(i);
            setupInterruzioni();
        }

        /// <summary>
        /// Moves the break nearest x onto the pick nearest x, keeping it on the same side of the
        /// source.
        /// </summary>
        public void moveInterruzione(double x)
        {
            if (_interruzioni.Count == 0)
                return;
            int i = 0;
            for (int j = 1; j < _interruzioni.Count; j++)
                if (Math.Abs(_interruzioni[j] - x) < Math.Abs(_interruzioni[i] - x))
                    i = j;
            double xp = PickVicino(x);
            if ((xp < PosizioneSorgente) == (_interruzioni[i] < PosizioneSorgente) && !_interruzioni.Contains(xp))
                _interruzioni[i] = xp;
            setupInterruzioni();
        }

        public void removeInterruzioni()
        {
            _interruzioni.Clear();
            setupInterruzioni();
        }

        public int getNumInterruzioni()
        {
            return _interruzioni.Count;
        }

        /// <summary>
        /// Picks of one branch, from the source outwards.
        /// </summary>
        private List<Node> Ramo(int direzione)
        {
            setDirettiInversi();
            List<Node> ramo = _list.Where(n => n.Inverso == (direzione == 1)).ToList();
            return ramo.OrderBy(n => Math.Abs(n.X - PosizioneSorgente)).ToList();
        }

        /// <summary>
        /// Gives every pick its layer from the breaks between it and the source.
        /// </summary>
        public void setupInterruzioni()
        {
            if (_interruzioni == null)
                _interruzioni = new List<double>();
            for (int direzione = 0; direzione < 2; direzione++)
            {
                foreach (Node n in Ramo(direzione))
                {
                    double dist = Math.Abs(n.X - PosizioneSorgente);
                    int prima = 0;
                    bool sopra = false;
                    foreach (double xi in _interruzioni)
                    {
                        if ((xi < PosizioneSorgente) != (direzione == 1))
                            continue;
                        double di = Math.Abs(xi - PosizioneSorgente);
                        if (Math.Abs(di - dist) < 1e-6)
                            sopra = true;
                        else if (di < dist)
                            prima++;
                    }
                    int strato = _stratoIniziale + prima;
                    n.StratoID = sopra ? (ENomeStrato)int.Parse(strato.ToString() + (strato + 1).ToString()) : (ENomeStrato)strato;
                }
            }
        }

        #endregion

        #region regressioni

        /// <summary>
        /// Least-squares line through the picks: Time = X * m2 + m1. No picks give 0 and 0, a
        /// single X gives a flat line through the mean time.
        /// </summary>
        public static void regression(List<Node> nodi, out double m1, out double m2)
        {
            m1 = 0;
            m2 = 0;
            int n = nodi.Count;
            if (n == 0)
                return;
            double sx = 0, sy = 0, sxx = 0, sxy = 0;
            foreach (Node p in nodi)
            {
                sx += p.X;
                sy += p.Time;
                sxx += p.X * p.X;
                sxy += p.X * p.Time;
            }
            double den = n * sxx - sx * sx;
            if (Math.Abs(den) < 1e-12)
            {
                m1 = sy / n;
                return;
            }
            m2 = (n * sxy - sx * sy) / den;
            m1 = (sy - m2 * sx) / n;
        }

        /// <summary>
        /// The picks of one branch grouped by layer, from the source outwards; a pick on a break
        /// belongs to both lines.
        /// </summary>
        private List<List<Node>> Segmenti(int direzione, out List<int> strati)
        {
            List<List<Node>> segmenti = new List<List<Node>>();
            strati = new List<int>();
            foreach (Node n in Ramo(direzione))
            {
                int id = (int)n.StratoID;
                int strato = id > 10 ? id / 10 : id;
                if (strati.Count == 0 || strati[strati.Count - 1] != strato)
                {
                    segmenti.Add(new List<Node>());
                    strati.Add(strato);
                }
                segmenti[segmenti.Count - 1].Add(n);
                if (id > 10)
                {
                    segmenti.Add(new List<Node> { n });
                    strati.Add(id % 10);
                }
            }
            return segmenti;
        }

        private List<double[]> Rette(int direzione, out List<int> strati, out List<List<Node>> segmenti)
        {
            segmenti = Segmenti(direzione, out strati);
            List<double[]> rette = new List<double[]>();
            for (int i = 0; i < segmenti.Count; i++)
            {
                List<Node> punti = new List<Node>(segmenti[i]);
                // The direct wave starts at the source at time 0, unless the shot is told not to.
                if (i == 0 && !EscludiSorgenteNellaRegressione)
                    punti.Add(new Node(0, 0, PosizioneSorgente));
                double m1, m2;
                regression(punti, out m1, out m2);
                rette.Add(new double[] { m1, m2 });
            }
            return rette;
        }

        /// <summary>
        /// Vertices of the lines fitted to the layers of a branch, in increasing X: the source, the
        /// crossings of consecutive lines and the farthest pick. Each vertex carries the layer of
        /// the line on its side away from the source. dx and tRcf give their X and times.
        /// </summary>
        public List<Node> VerticiRegressione(int direzione, out double[] dx, out double[] tRcf)
        {
            List<Node> vertici = new List<Node>();
            List<int> strati;
            List<List<Node>> segmenti;
            List<double[]> rette = Rette(direzione, out strati, out segmenti);
            if (rette.Count > 0)
            {
                double x = PosizioneSorgente;
                vertici.Add(Vertice(x, rette[0], strati[0]));
                for (int i = 1; i < rette.Count; i++)
                {
                    double dm = rette[i - 1][1] - rette[i][1];
                    x = Math.Abs(dm) > 1e-12 ? (rette[i][0] - rette[i - 1][0]) / dm : segmenti[i][0].X;
                    vertici.Add(Vertice(x, rette[i], strati[i]));
                }
                List<Node> ultimo = segmenti[segmenti.Count - 1];
                vertici.Add(Vertice(ultimo[ultimo.Count - 1].X, rette[rette.Count - 1], strati[strati.Count - 1]));
                if (direzione == 1)
                    vertici.Reverse();
            }
            dx = vertici.Select(v => v.X).ToArray();
            tRcf = vertici.Select(v => v.Time).ToArray();
            return vertici;
        }

        private static Node Vertice(double x, double[] retta, int strato)
        {
            return new Node(x * retta[1] + retta[0], 0, x) { StratoID = (ENomeStrato)strato };
        }

        /// <summary>
        /// Velocity of the first layer on a branch, the inverse of its line's slope; 0 when the
        /// branch has no picks on layer 1.
        /// </summary>
        public double velocitaPrimoStrato(int direzione)
        {
            List<int> strati;
            List<List<Node>> segmenti;
            List<double[]> rette = Rette(direzione, out strati, out segmenti);
            if (rette.Count == 0 || strati[0] != 1 || rette[0][1] == 0)
                return 0;
            return Math.Abs(1.0 / rette[0][1]);
        }

        /// <summary>
        /// Splits each branch into at most maxstrati lines: the breaks are put on the picks that
        /// give the least squared misfit of the lines, each line holding two picks or more.
        /// </summary>
        public void AutoRegressione2(int maxstrati)
        {
            _interruzioni.Clear();
            for (int direzione = 0; direzione < 2; direzione++)
            {
                List<Node> ramo = Ramo(direzione);
                int n = ramo.Count;
                int k = Math.Min(maxstrati - _stratoIniziale + 1, n - 1);
                if (k < 2)
                    continue;
                // costo[a, b]: misfit of one line through picks a..b.
                double[,] costo = new double[n, n];
                for (int a = 0; a < n; a++)
                    for (int b = a + 1; b < n; b++)
                    {
                        List<Node> punti = ramo.GetRange(a, b - a + 1);
                        if (a == 0 && !EscludiSorgenteNellaRegressione)
                            punti.Add(new Node(0, 0, PosizioneSorgente));
                        double m1, m2;
                        regression(punti, out m1, out m2);
                        costo[a, b] = punti.Sum(p => Math.Pow(p.Time - (p.X * m2 + m1), 2));
                    }
                // best[s, b]: least misfit of s lines over picks 0..b; da[s, b]: start of the last.
                double[,] best = new double[k + 1, n];
                int[,] da = new int[k + 1, n];
                for (int s = 0; s <= k; s++)
                    for (int b = 0; b < n; b++)
                        best[s, b] = double.MaxValue;
                for (int b = 1; b < n; b++)
                    best[1, b] = costo[0, b];
                for (int s = 2; s <= k; s++)
                    for (int b = s; b < n; b++)
                        for (int a = s - 1; a < b; a++)
                            if (best[s - 1, a] < double.MaxValue && best[s - 1, a] + costo[a, b] < best[s, b])
                            {
                                best[s, b] = best[s - 1, a] + costo[a, b];
                                da[s, b] = a;
                            }
                int fine = n - 1;
                for (int s = k; s >= 2; s--)
                {
                    fine = da[s, fine];
                    _interruzioni.Add(ramo[fine].X);
                }
            }
            setupInterruzioni();
        }

        #endregion
    }
}
