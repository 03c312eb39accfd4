/*
 * Merges first-arrival picks from all shots into one travel-time curve per layer group and
 * direction, and handles project reset, combo setup and several ribbon buttons. The Trasporta
 * button checks picking first. TrasportaDromocrone then chooses a reference shot per direction via
 * getIndexScoppioVicino, shifts cloned picks of the other shots onto it, and averages, fits and
 * gap-fills them. It stores the curves and opposite-source arrivals in ClassPub.Progetto before
 * DisegnaDromocrone draws them. Everything shares the static ClassPub.Progetto and form fields
 * such as _fileModificato and _saltaEventi; Nuovo rebuilds the project with one empty shot.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using System.Threading;
using System.Deployment.Application;
using System.Web;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1Command;
using C1.Win.C1Chart;
using C1.Win.C1Input;
using C1.Win.C1Themes;
using C1.Framework; 
using System.Diagnostics.CodeAnalysis;
using Dormeto.WebBrowser;
using System.Linq;  
using FileStandard.SEG2;
using Dormeto.Report;


namespace EasyRefract
{
    public partial class MDI : C1RibbonForm
    {
 

   
 
        #region metodi trasporta dromocrone
        /// <summary>
        /// Dato uno scoppio rispetto al quale si vuole traslare la posizione dei dromocrone,
        /// ritorna l'indice dello scoppio (fra gli altri inseriti) che è più vicino a quello dato.
        /// </summary>
        /// <param name="diretti"></param>
        /// <returns></returns>
        private int getIndexScoppioVicino(bool diretti)
        {
            // Any exception, for example reading List[0] of a shot with no picks in the direct
            // branch, lands in the catch and yields 0.
            try
            {
                if (diretti)
                {
                    // Direct case: scans adjacent pairs and returns the first shot whose source is
                    // at or before its own first geophone while the next shot's source lies past
                    // that geophone. Example: sources -10, 50, 110 and a first geophone at X 0
                    // give i=0, since -10<=0 and 50>0. The loop stops at Count-2 because pick[i+1]
                    // is read.
                    for (int i = 0; i < ClassPub.Progetto.pick.Count - 1; i++)
                    {
                        if (ClassPub.Progetto.pick[i].PosizioneSorgente <=
                            ClassPub.Progetto.pick[i].List[0].X &&
                            ClassPub.Progetto.pick[i + 1].PosizioneSorgente >
                            ClassPub.Progetto.pick[i].List[0].X)
                        {
                            return i;
                        }
                    }
                }
                else
                {
                    // Reverse case mirrors the direct one from the end: returns the shot whose
                    // source is at or past its own last geophone while the previous shot's source
                    // is before it. With sources -10, 50, 110 and a last geophone at 100, i=2
                    // since 110>=100 and 50<100. Shots without picks are skipped, and the loop
                    // stops at 1 because pick[i-1] is read.
                    for (int i = ClassPub.Progetto.pick.Count - 1; i > 0; i--)
                    {
                        if (ClassPub.Progetto.pick[i].List.Count > 0 &&
                            ClassPub.Progetto.pick[i].PosizioneSorgente >=
                            ClassPub.Progetto.pick[i].List[ClassPub.Progetto.pick[i].List.Count - 1].X &&
                            ClassPub.Progetto.pick[i - 1].PosizioneSorgente <
                            ClassPub.Progetto.pick[i].List[ClassPub.Progetto.pick[i].List.Count - 1].X)
                        {
                            return i;
                        }
                    }
                }
                // No pair matched, or there are fewer than two shots: shot 0 is used as the
                // fallback.
                return 0;
            }
            catch (Exception ex)
            {
                return 0;
            }
        }

        /// <summary>
        /// For each layer group d=2..5 and each direction, shifts every shot's picks in time onto a
        /// reference shot, averages them per geophone and fits a line to fill gaps. The curve goes
        /// into column d-2 of Diretti (direct) or Inversi (inverse), and a first-layer velocity is
        /// then averaged over all shots. Needs at least one shot and geophone lists indexed in
        /// parallel across shots, because List[g] is read on every shot with the same g.
        /// </summary>
        private void TrasportaDromocrone()
        {
            // Layer codes processed; each maps to output column d-2 (0..3), so column 4 of the
            // arrays is not written here.
            int[] primiArrivi = { 2, 3, 4, 5 };
            // Both arrays are re-created on every call, discarding curves from an earlier run;
            // their row count follows shot 0's geophone count.
            ClassPub.Progetto.Diretti = new PointF[ClassPub.Progetto.pick[0].List.Count, 5];
            ClassPub.Progetto.Inversi = new PointF[ClassPub.Progetto.pick[0].List.Count, 5];
            foreach (int d in primiArrivi)
            {
                // Time shifts below are applied to these clones, taken afresh for each d. The
                // direction tests still read the originals in ClassPub.Progetto.pick.
                List<ClassPick> copiePick = new List<ClassPick>();
                for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
                    copiePick.Add(ClassPub.Progetto.pick[i].Clone());
                // Builds the neighbouring codes by concatenating digits: d=2 gives id 23 and im
                // 12, while d=5 gives id 56 and im 45. A pick belongs to the current group when
                // its StratoID equals d, id or im.
                ENomeStrato id = (ENomeStrato)Int32.Parse(d.ToString() + (d + 1).ToString());
                ENomeStrato im = (ENomeStrato)Int32.Parse((d - 1).ToString() + d.ToString());
                // Pass 0 handles picks with Inverso false, pass 1 those with Inverso true.
                for (int diretti = 0; diretti < 2; diretti++)
                {
                    // Reference shot: for direct picks the one found by the direct search, for
                    // inverse picks the one found by the reverse search. The opposite shot is the
                    // other result and supplies the far end used for extrapolation.
                    int index = getIndexScoppioVicino(diretti == 0);
                    int indexScoppioOpposto = getIndexScoppioVicino(diretti != 0);
                    // One output point per geophone of the reference shot; a Y left at 0 marks a
                    // geophone with no averaged time.
                    PointF[] punti = new PointF[ClassPub.Progetto.pick[index].List.Count];
                    List<Node> nodi;
                    ENomeStrato s;
                    double m2, m1;
                    //qui trovo lo spostamento protticoa dei diretti
                    for (int sc = 0; sc < ClassPub.Progetto.pick.Count; sc++)//scoppi irigundanti il mio
                    {
                        // The reference shot is never shifted; every other shot is moved onto it.
                        if (sc != index)
                        {
                            double dt = 0;
                            double ti = 0;
                            int npicked = 0;
                            int nn = 0;
                            nodi = new List<Node>();
                            // Collects this shot's picks of the current direction and layer group
                            // as (time, X) nodes for a straight-line fit.
                            for (int g = 0; g < ClassPub.Progetto.pick[index].List.Count; g++)//geofoni sullo scoppioa
                            {
                                s = (ENomeStrato)d;
                                if (ClassPub.Progetto.pick[sc].List[g].Inverso == (diretti != 0))
                                {
                                    if (ClassPub.Progetto.pick[sc].List[g].StratoID == s ||
                                        ClassPub.Progetto.pick[sc].List[g].StratoID == im ||
                                        ClassPub.Progetto.pick[sc].List[g].StratoID == id)
                                        nodi.Add(new Node(ClassPub.Progetto.pick[sc].List[g].Time, 0,
                                            ClassPub.Progetto.pick[sc].List[g].X));
                                }

                            }
                            m2 = 0;
                            m1 = 0;
                            // regression fills intercept m1 and slope m2, used below as X*m2+m1.
                            // With no nodes both stay 0, every predicted time is then 0, and the
                            // line-based fallback never counts.
                            if (nodi.Count > 0)
                                ClassPick.regression(nodi, out m1, out m2);
                            // nodi2[g] holds shot sc's fitted time at the reference geophone X. It
                            // is added before any early continue, so its index always matches g.
                            List<Node> nodi2 = new List<Node>();
                            dt = 0;
                            ti = 0;
                            npicked = 0;
                            nn = 0;
                            int numeroScoppiAllineati = 0;
                            for (int g = 0; g < ClassPub.Progetto.pick[index].List.Count; g++)//geofoni sul seg2 scoppiosc
                            {
                                nodi2.Add(new Node(
                                    ClassPub.Progetto.pick[index].List[g].X * m2 + m1, 0,
                                    ClassPub.Progetto.pick[index].List[g].X));
                                s = (ENomeStrato)d;
                                // Only reference picks of the current direction and layer group
                                // contribute to either offset.
                                if (ClassPub.Progetto.pick[index].List[g].Inverso == (diretti != 0))
                                {
                                    if (ClassPub.Progetto.pick[index].List[g].StratoID == s ||
                                        ClassPub.Progetto.pick[index].List[g].StratoID == id ||
                                        ClassPub.Progetto.pick[index].List[g].StratoID == im)
                                    {
                                        // Preferred measure: both shots picked this geophone in
                                        // the same group and direction, so their plain time
                                        // difference is averaged. Example: sc times 0.030 and
                                        // 0.032 against reference times 0.020 and 0.022 give dt =
                                        // 0.020/2 = 0.010.
                                        if (ClassPub.Progetto.pick[sc].List[g].StratoID == s ||
                                            ClassPub.Progetto.pick[sc].List[g].StratoID == id ||
                                            ClassPub.Progetto.pick[sc].List[g].StratoID == im)
                                        {

                                            if (ClassPub.Progetto.pick[sc].List[g].Inverso == (diretti != 0))
                                                //nel caso di intercetta il geofono sta sullo stesso strato per tutti gli scoppi
                                            {
                                                dt += ClassPub.Progetto.pick[sc].List[g].Time - ClassPub.Progetto.pick[index].List[g].Time;
                                                nn++;
                                                npicked++;
                                                continue;
                                            }

                                        }
                                        // Fallback measure when sc has no usable pick here: the
                                        // gap between sc's fitted line and the reference time. It
                                        // is skipped when the prediction is exactly 0.
                                        if (nodi2[g].Time != 0)
                                        {
                                            ti += nodi2[g].Time - ClassPub.Progetto.pick[index].List[g].Time;
                                            numeroScoppiAllineati++;
                                        }
                                    }
                                }

                            }
                            // Direct overlaps take priority: if any geophone was picked by both
                            // shots, only dt is applied and the line-based offset ti is ignored.
                            if (nn > 0)
                            {
                                dt /= nn;
                                // Subtracts the average offset from every matching pick of the
                                // clone so that shot sc lines up with the reference. In the
                                // example above, each of its times drops by 0.010.
                                for (int y = 0; y < copiePick[sc].List.Count; y++)
                                {
                                    if (ClassPub.Progetto.pick[sc].List[y].Inverso == (diretti != 0))
                                    {
                                        if ((int)copiePick[sc].List[y].StratoID == d
                                            || copiePick[sc].List[y].StratoID == im ||
                                            copiePick[sc].List[y].StratoID == id)
                                        {
                                            copiePick[sc].List[y].Time -= dt;
                                        }
                                    }

                                }
                            }
                            else if (numeroScoppiAllineati > 0)
                            {
                                // Reached only when no geophone was picked by both shots: the
                                // average gap between sc's fitted line and the reference picks is
                                // used instead.
                                ti /= numeroScoppiAllineati;
                                for (int y = 0; y < copiePick[sc].List.Count; y++)
                                {
                                    if (ClassPub.Progetto.pick[sc].List[y].Inverso == (diretti != 0))
                                    {
                                        if ((int)copiePick[sc].List[y].StratoID == d
                                            || copiePick[sc].List[y].StratoID == im ||
                                            copiePick[sc].List[y].StratoID == id)
                                        {
                                            copiePick[sc].List[y].Time -= ti;
                                        }
                                    }

                                }
                            }

                        }
                    }
                    // For each geophone, averages the shifted times of all shots, reference
                    // included, that picked it in this group and direction; X is taken from shot
                    // 0. Example: 0.020 and 0.022 at one geophone give 0.021.
                    for (int i = 0; i < punti.Length; i++)
                    {
                        int nt = 0;
                        float tt = 0;
                        for (int j = 0; j < copiePick.Count; j++)
                        {
                            if (copiePick[j].List[i].Inverso == (diretti != 0))
                            {
                                if (((int)copiePick[j].List[i].StratoID == (int)d) || copiePick[j].List[i].StratoID == id ||
                                    copiePick[j].List[i].StratoID == im)
                                {
                                    tt += (float)copiePick[j].List[i].Time;
                                    nt++;
                                }
                            }
                        }

                        punti[i].X = (float)copiePick[0].List[i].X;
                        // With nt = 0 the Y stays 0, which the following steps treat as a gap.
                        if (nt > 0)
                            punti[i].Y = tt / nt;
                    }

                    // Fits the final line through the non-gap points only.
                    nodi = new List<Node>();
                    for (int i = 0; i < punti.Length; i++)
                    {
                        if (punti[i].Y != 0)
                            nodi.Add(new Node(punti[i].Y, 0, punti[i].X));
                    }
                    ClassPick.regression(nodi, out m1, out m2);

                    double primoArrivoScoppioOpposto = 0;
                    // Extrapolates the fitted line to the opposite shot's source position. The
                    // result is stored as that source's arrival and also closes trailing gaps.
                    // Example: m1 = 0.01, m2 = 0.0005 and a source at 110 give 0.065.
                    primoArrivoScoppioOpposto = ClassPub.Progetto.pick[indexScoppioOpposto].PosizioneSorgente * m2 + m1;
                    // Fitted time at the reference source, used as the left end of the first
                    // interpolation interval.
                    double t0Si = ClassPub.Progetto.pick[index].PosizioneSorgente * m2 + m1;
                    // riempi i vuoti
                    double a = ClassPub.Progetto.pick[index].PosizioneSorgente;
                    double tt2 = t0Si;
                    // Gap filling: each zero point is interpolated between the last point walked
                    // (initially the reference source with t0Si) and the next non-zero point. When
                    // no later point exists, the opposite source and its extrapolated time close
                    // the interval. Because filled points become the next left end, a run of gaps
                    // is filled point after point.
                    for (int i = 0; i < punti.Length; i++)
                    {
                        if (punti[i].Y == 0)
                        {
                            double a1 = ClassPub.Progetto.pick[indexScoppioOpposto].PosizioneSorgente;
                            double t2 = primoArrivoScoppioOpposto;
                            for (int j = i + 1; j < punti.Length; j++)
                            {
                                if (punti[j].Y != 0)//chiudo l'intervallo
                                {
                                    a1 = punti[j].X;
                                    t2 = punti[j].Y;
                                    break;
                                }
                            }
                            punti[i].Y = (float)ClassUtility.interpola(a, tt2, a1, t2, punti[i].X);
                        }

                        // The left end advances after every point, whether it was filled or
                        // already had a time.
                        a = punti[i].X;
                        tt2 = punti[i].Y;
                    }
                    // Copies the curve into column d-2 of Diretti or Inversi, rows 0 to
                    // punti.Length-1. Direct curves store their far-end arrival in
                    // ArrivoSorgenteDestra and inverse ones in ArrivoSorgenteSinistra, both at
                    // index d-2; that assignment repeats with the same value for each point.
                    switch (d)//il dromocrone dirrtto va salvato nel posto delvecchio
                    {

                        case 2:
                            for (int i = 0; i < punti.Length; i++)
                                if (diretti == 0)
                                {
                                    ClassPub.Progetto.Diretti[i, 0] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteDestra[0] = primoArrivoScoppioOpposto;
                                }
                                else
                                {
                                    ClassPub.Progetto.Inversi[i, 0] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteSinistra[0] = primoArrivoScoppioOpposto;
                                }

                            break;
                        case 3:
                            for (int i = 0; i < punti.Length; i++)
                                if (diretti == 0)
                                {
                                    ClassPub.Progetto.Diretti[i, 1] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteDestra[1] = primoArrivoScoppioOpposto;
                                }
                                else
                                {
                                    ClassPub.Progetto.Inversi[i, 1] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteSinistra[1] = primoArrivoScoppioOpposto;
                                }

                            break;
                        case 4:
                            for (int i = 0; i < punti.Length; i++)
                                if (diretti == 0)
                                {
                                    ClassPub.Progetto.Diretti[i, 2] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteDestra[2] = primoArrivoScoppioOpposto;
                                }
                                else
                                {
                                    ClassPub.Progetto.Inversi[i, 2] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteSinistra[2] = primoArrivoScoppioOpposto;
                                }
                            break;
                        case 5:
                            for (int i = 0; i < punti.Length; i++)
                                if (diretti == 0)
                                {
                                    ClassPub.Progetto.Diretti[i, 3] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteDestra[3] = primoArrivoScoppioOpposto;
                                }
                                else
                                {
                                    ClassPub.Progetto.Inversi[i, 3] = punti[i];
                                    ClassPub.Progetto.ArrivoSorgenteSinistra[3] = primoArrivoScoppioOpposto;
                                }
                            break;
                    }
                }
            }
            //calcolo velocità primo strato:
            double velocita = 0, ts;
            // Averages every positive first-layer velocity over all shots, calling
            // velocitaPrimoStrato with 0 and 1 on each. Non-positive results stay out of both the
            // sum and the count. If none is positive, the division is 0/0 in double arithmetic and
            // yields NaN.
            int doveRegistro = 0;
            for (int scop = 0; scop < ClassPub.Progetto.pick.Count; scop++)
            {
                ts = ClassPub.Progetto.pick[scop].velocitaPrimoStrato(0);
                if (ts > 0)
                {
                    velocita += ts;
                    doveRegistro++;
                }
                ts = ClassPub.Progetto.pick[scop].velocitaPrimoStrato(1);
                if (ts > 0)
                {
                    velocita += ts;
                    doveRegistro++;
                }
            }
            ClassPub.Progetto.VelocitaPrimoStrato = velocita / doveRegistro;
            // Redraws the trace chart once the project data has changed.
            c1ChartTracce.Refresh();
        }
        #endregion  
        /// <summary>
        /// Loads a fixed one-layer example: 25 geophones from 60 to 180 every 5, with direct and
        /// inverse times in column 0 and both opposite-source arrivals set to 0.0912. It replaces
        /// Diretti and Inversi without touching the picks and sets the chart limits.
        /// </summary>
        private void CaricaDatiTest()
        {
            PointF[,] p1 = new PointF[25, 5];
            PointF[,] p2 = new PointF[25, 5];
            double[] x = new double[25];
            x[0] = 60d;
            x[1] = 65;
            x[2] = 70;
            x[3] = 75;
            x[4] = 80;
            x[5] = 85;
            x[6] = 90;
            x[7] = 95;
            x[8] = 100;
            x[9] = 105;
            x[10] = 110;
            x[11] = 115;
            x[12] = 120;
            x[13] = 125;
            x[14] = 130;
            x[15] = 135;
            x[16] = 140;
            x[17] = 145;
            x[18] = 150;
            x[19] = 155;
            x[20] = 160;
            x[21] = 165;
            x[22] = 170;
            x[23] = 175;
            x[24] = 180;
            for (int i = 0; i < 25; i++)
            {
                // Only column 0 gets X values, matching the single layer filled below; the other
                // columns keep the default (0,0).
                for (int j = 0; j < 1; j++)
                {
                    p1[i, j].X = (float)x[i];
                    p2[i, j].X = (float)x[i];
                }
            }
            p1[0, 0].Y = (float)0.0506;
            p1[1, 0].Y = (float)0.0516;
            p1[2, 0].Y = (float)0.0526;
            p1[3, 0].Y = (float)0.0536;
            p1[4, 0].Y = (float)0.0546;
            p1[5, 0].Y = (float)0.0556;
            p1[6, 0].Y = (float)0.0566;
            p1[7, 0].Y = (float)0.0577;
            p1[8, 0].Y = (float)0.0586;
            p1[9, 0].Y = (float)0.0596;
            p1[10, 0].Y = (float)0.0606;
            p1[11, 0].Y = (float)0.0616;
            p1[12, 0].Y = (float)0.0627;
            p1[13, 0].Y = (float)0.0642;
            p1[14, 0].Y = (float)0.0661;
            p1[15, 0].Y = (float)0.068;
            p1[16, 0].Y = (float)0.0697;
            p1[17, 0].Y = (float)0.0715;
            p1[18, 0].Y = (float)0.0732;
            p1[19, 0].Y = (float)0.0742;
            p1[20, 0].Y = (float)0.0752;
            p1[21, 0].Y = (float)0.0762;
            p1[22, 0].Y = (float)0.0772;
            p1[23, 0].Y = (float)0.0782;
            p1[24, 0].Y = (float)0.0792;

            p2[0, 0].Y = (float)0.0792;
            p2[1, 0].Y = (float)0.0782;
            p2[2, 0].Y = (float)0.07730;
            p2[3, 0].Y = (float)0.0763;
            p2[4, 0].Y = (float)0.0754;
            p2[5, 0].Y = (float)0.0744;
            p2[6, 0].Y = (float)0.0735;
            p2[7, 0].Y = (float)0.0725;
            p2[8, 0].Y = (float)0.0716;
            p2[9, 0].Y = (float)0.0706;
            p2[10, 0].Y = (float)0.0703;
            p2[11, 0].Y = (float)0.0704;
            p2[12, 0].Y = (float)0.0706;
            p2[13, 0].Y = (float)0.0707;
            p2[14, 0].Y = (float)0.0697;
            p2[15, 0].Y = (float)0.0687;
            p2[16, 0].Y = (float)0.0677;
            p2[17, 0].Y = (float)0.0667;
            p2[18, 0].Y = (float)0.0657;
            p2[19, 0].Y = (float)0.0647;
            p2[20, 0].Y = (float)0.0637;
            p2[21, 0].Y = (float)0.0627;
            p2[22, 0].Y = (float)0.0617;
            p2[23, 0].Y = (float)0.0607;
            p2[24, 0].Y = (float)0.0597;
            // Replaces any arrays built by TrasportaDromocrone; index 0 of the arrival arrays
            // pairs with column 0.
            ClassPub.Progetto.Diretti = p1;
            ClassPub.Progetto.Inversi = p2;
            ClassPub.Progetto.ArrivoSorgenteSinistra[0] = 0.0912;
            ClassPub.Progetto.ArrivoSorgenteDestra[0] = 0.0912;

            // Chart extents for this example: X from 0 to 240, time from 0 to 0.09.
            _minx = 0;
            _maxx = 240;
            _miny = 0;
            _maxy = 0.09;
   
        }
        /// <summary>
        /// Fixed two-layer example: 12 geophones from 10 to 65 every 5, direct and inverse times in
        /// columns 0 and 1, and opposite-source arrivals at indices 0 and 1. Unlike CaricaDatiTest,
        /// it leaves the chart limits unchanged.
        /// </summary>
        private void CaricaDatiTorano()
        {
            PointF[,] p1 = new PointF[12, 5];
            PointF[,] p2 = new PointF[12, 5];
            double[] x = new double[12];
            x[0] = 10d;
            x[1] = 15;
            x[2] = 20;
            x[3] = 25;
            x[4] = 30;
            x[5] = 35;
            x[6] = 40;
            x[7] = 45;
            x[8] = 50;
            x[9] = 55;
            x[10] = 60;
            x[11] = 65;

            for (int i = 0; i < 12; i++)
            {
                // X is filled for both columns that receive times below.
                for (int j = 0; j < 2; j++)
                {
                    p1[i, j].X = (float)x[i];
                    p2[i, j].X = (float)x[i];
                }
            }
            p1[0, 0].Y = (float)0.014;
            p1[1, 0].Y = (float)0.0171;
            p1[2, 0].Y = (float)0.0211;
            p1[3, 0].Y = (float)0.0252;
            p1[4, 0].Y = (float)0.0288;
            p1[5, 0].Y = (float)0.0316;
            p1[6, 0].Y = (float)0.0345;
            p1[7, 0].Y = (float)0.0375;
            p1[8, 0].Y = (float)0.0398;
            p1[9, 0].Y = (float)0.0428;
            p1[10, 0].Y = (float)0.0469;
            p1[11, 0].Y = (float)0.0492;

            p2[0, 0].Y = (float)0.0492;
            p2[1, 0].Y = (float)0.0460;
            p2[2, 0].Y = (float)0.0428;
            p2[3, 0].Y = (float)0.0404;
            p2[4, 0].Y = (float)0.0361;
            p2[5, 0].Y = (float)0.0325;
            p2[6, 0].Y = (float)0.0287;
            p2[7, 0].Y = (float)0.0250;
            p2[8, 0].Y = (float)0.0217;
            p2[9, 0].Y = (float)0.0184;
            p2[10, 0].Y = (float)0.0153;
            p2[11, 0].Y = (float)0.0117;


            //secondo strato
            p1[0, 1].Y = (float)0.0210;
            p1[1, 1].Y = (float)0.0230;
            p1[2, 1].Y = (float)0.0250;
            p1[3, 1].Y = (float)0.0281;
            p1[4, 1].Y = (float)0.0292;
            p1[5, 1].Y = (float)0.0313;
            p1[6, 1].Y = (float)0.0336;
            p1[7, 1].Y = (float)0.0355;
            p1[8, 1].Y = (float)0.0379;
            p1[9, 1].Y = (float)0.0396;
            p1[10, 1].Y = (float)0.0420;
            p1[11, 1].Y = (float)0.0437;

            p2[0, 1].Y = (float)0.0425;
            p2[1, 1].Y = (float)0.0412;
            p2[2, 1].Y = (float)0.0391;
            p2[3, 1].Y = (float)0.0360;
            p2[4, 1].Y = (float)0.0339;
            p2[5, 1].Y = (float)0.031300;
            p2[6, 1].Y = (float)0.0288;
            p2[7, 1].Y = (float)0.0255;
            p2[8, 1].Y = (float)0.0245;
            p2[9, 1].Y = (float)0.0222;
            p2[10, 1].Y = (float)0.0198;
            p2[11, 1].Y = (float)0.0177;

            ClassPub.Progetto.Diretti = p1;
            ClassPub.Progetto.Inversi = p2;
            ClassPub.Progetto.ArrivoSorgenteSinistra[0] = 0.05264;
            ClassPub.Progetto.ArrivoSorgenteDestra[0] = 0.05273;

            ClassPub.Progetto.ArrivoSorgenteSinistra[1] = 0.04511;
            ClassPub.Progetto.ArrivoSorgenteDestra[1] = 0.0456;
        }
        /// <summary>
        /// Offers to save unsaved changes first: Yes saves (through the file dialog when the project
        /// has no file yet) and a save that fails or is cancelled aborts, Cancel aborts, No
        /// discards, and then the project is reset.
        /// </summary>
        private void New_Click(object sender, EventArgs e)
        {
            // With no unsaved changes the reset happens without asking.
            if (_fileModificato)
            {
                DialogResult dr=System.Windows.Forms.MessageBox.Show(
                    Lr(5050, "Salvare il file prima di continuare?"),
                    System.Windows.Forms.Application.ProductName, MessageBoxButtons.YesNoCancel,
                    MessageBoxIcon.Asterisk);
                if (dr == DialogResult.Yes)
                {
                    if (!save(_fileAperto))
                        return;
                }
                else if (dr == DialogResult.Cancel)
                    return;
            }
            Nuovo();
        }
   
        /// <summary>
        /// Resets to an empty project with a new ClassProgetto, refilled combos, and ribbon
        /// controls reloaded from the reset drawing options. It also clears the charts and the CAD
        /// document, restores the autopick defaults, and finally clears the modified flag and undo
        /// history.
        /// </summary>
        private void Nuovo()
        {
            printSettings.Reset();
            Cursor = Cursors.WaitCursor;
            Text = System.Windows.Forms.Application.ProductName;
            ribbonLabelDesc.Text = "";
            Program.ElencoErrori = new List<ThreadExceptionEventArgs>();
            // The new project gets one empty SEG2 entry in each file list and one empty shot, so
            // pick[0], which TrasportaDromocrone reads, exists and _indexSel 0 points at it.
            ClassPub.Progetto = new ClassProgetto();
            _indexSel = 0;
            ClassPub.Progetto.fle.Add(new ClassSeg2());
            ClassPub.Progetto.fleVs2.Add(new ClassSeg2());
            ClassPub.Progetto.pick.Add(new ClassPick());
            c1ChartTracce.ToolTip.Enabled = true;
            DisegnaTracce();
            ribbonLabelDesc.Text = "";
            checkBox1.Checked = false;
            _contesto = EContesto.importazioneTracce;
            setupTabControl();
            ToGrid();
            // Four layer choices are offered for pick assignment and five for the starting layer.
            comboBoxStratoID.Items.Clear();
            comboBoxStratoID.Items.Add(Lr(5045, "Strato") + " 1");
            comboBoxStratoID.Items.Add(Lr(5045, "Strato") + " 2");
            comboBoxStratoID.Items.Add(Lr(5045, "Strato") + " 3");
            comboBoxStratoID.Items.Add(Lr(5045, "Strato") + " 4");
            comboBoxStratoID.SelectedIndex = 0;
            ribbonComboBoxTipoDromocrone.Items.Clear();
            ribbonComboBoxTipoDromocrone.Items.Add(Lr(5052, "Tutti"));
            ribbonComboBoxTipoDromocrone.Items.Add(Lr(5053, "Diretti"));
            ribbonComboBoxTipoDromocrone.Items.Add(Lr(5054, "Inversi"));
            ribbonComboBoxTipoDromocrone.SelectedIndex = 0;
            comboBoxStratoIniziale.Items.Clear();
            comboBoxStratoIniziale.Items.Add(Lr(5045, "Strato") + " 1");
            comboBoxStratoIniziale.Items.Add(Lr(5045, "Strato") + " 2");
            comboBoxStratoIniziale.Items.Add(Lr(5045, "Strato") + " 3");
            comboBoxStratoIniziale.Items.Add(Lr(5045, "Strato") + " 4");
            comboBoxStratoIniziale.Items.Add(Lr(5045, "Strato") + " 5");

            // _saltaEventi is raised only around assignments made from code and lowered right
            // after each group of them.
            _saltaEventi = true;
            comboBoxStratoIniziale.SelectedIndex = 0;
            _saltaEventi = false;
            c1ChartTracce.ToolTip.Enabled = true;
            // Drawing options return to their defaults before the ribbon controls are read from
            // them.
            ClassOpzioniDisegno.Istanza().Reset();
            ribbonToggleButtonShot.Pressed = ClassOpzioniDisegno.Istanza().Shots;
            ribbonToggleButtonDromo.Pressed = ClassOpzioniDisegno.Istanza().Dromocrone;
            ribbonCheckBoxDromocroneTraslate.Checked = ClassOpzioniDisegno.Istanza().DromocroneTraslate;
            ribbonToggleButtonVelocita.Pressed = ClassOpzioniDisegno.Istanza().Velocita;
            _saltaEventi = true;
            ribbonNumericBoxAngoloSemicerchio.Value =
                (decimal)ClassOpzioniDisegno.Istanza().AngoloSemicerchio;
            ribbonNumericBoxAltezzaTesto.Value =
                (decimal)ClassOpzioniDisegno.Istanza().AltezzaTesto;
            ribbonNumericBoxSpessoreMax.Value = 
                (decimal)ClassOpzioniDisegno.Istanza().SpessoreMax;
            ribbonNumericBoxScalaX.Value = (decimal)ClassOpzioniDisegno.Istanza().ScalaX;
            ribbonNumericBoxScalaY.Value = (decimal)ClassOpzioniDisegno.Istanza().ScalaY;
            _saltaEventi = false;
            c1ComboVisTracce.ClearItems();
            c1ComboVisTracce.AddItem(Lr(5055, "Tracce acquisite"));
            c1ComboVisTracce.AddItem(Lr(5056, "Tracce filtrate"));
            c1ComboVisTracce.SelectedIndex = 0;
            ClassUtility.InternetPresent();
            ribbonNumericBoxAmplTracce.Value =
                (decimal)ClassOpzioniDisegno.Istanza().AmplificazioneTracce;
            ribbonNumericBoxTimeZoom.Value = (decimal)ClassOpzioniDisegno.Istanza().TimeZoom;
            ribbonNumericBoxXMax.Value = (decimal)ClassPub.Progetto.XMax;
            ribbonNumericBoxXmin.Value = (decimal)ClassPub.Progetto.XMin;
            ribbonToggleButtonZoomFilestraSeparata.Pressed = ClassOpzioniDisegno.Istanza().ZoomFinestraSeparata;
            CaricaDatiGenerali();
            c1ChartTV.ChartGroups.Group0.ChartData.SeriesList.Clear();
            c1ChartTG.ChartGroups.Group0.ChartData.SeriesList.Clear();
            c1ChartTracce.ChartGroups.Group0.ChartData.SeriesList.Clear();
            c1ChartDromocrone.ChartGroups.Group0.ChartData.SeriesList.Clear();
            // The CAD view is cleared only when it has an active document.
            if (userControl11.axVDPro1.ActiveDocument != null)
                userControl11.axVDPro1.ActiveDocument.NewDocument(true);
            c1DockingTabtracceDromocrone.SelectedIndex = 0;
            c1DockingTab1.SelectedIndex = 0;
            ribbonToggleButtonShot.Pressed = ClassOpzioniDisegno.Istanza().Shots;
            ribbonToggleButtonDromo.Pressed = ClassOpzioniDisegno.Istanza().Dromocrone;
            ribbonCheckBoxDromocroneTraslate.Checked = ClassOpzioniDisegno.Istanza().DromocroneTraslate;
            ribbonToggleButtonVelocita.Pressed = ClassOpzioniDisegno.Istanza().Velocita;
            _saltaEventi = true;
            ribbonNumericBoxAngoloSemicerchio.Value =
                (decimal)ClassOpzioniDisegno.Istanza().AngoloSemicerchio;
            ribbonNumericBoxAltezzaTesto.Value =
                (decimal)ClassOpzioniDisegno.Istanza().AltezzaTesto;
            _saltaEventi = false;
            // Each guard skips a combo that has no items yet.
            if (ribbonComboBoxBattute.Items.Count > 0)
                ribbonComboBoxBattute.SelectedIndex = 0;
            if (ribbonComboBoxTipoDromocrone.Items.Count > 0)
                ribbonComboBoxTipoDromocrone.SelectedIndex = 0;
            if (ribbonComboBoxEvidenziaOnda.Items.Count > 0)
                ribbonComboBoxEvidenziaOnda.SelectedIndex = 0;
            Cursor = Cursors.Default;
            setComboTracce();
            setComboVisOnda();
            ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo = null;
            // Autopick defaults are shown multiplied by 1000: 0.5 appears as 500.0 and 0.02 as
            // 20.0.
            _tMaxAutopick = 0.5;
            _durataFinestraAutopick = 0.02;
            ribbonTextBoxTmaxPick.Text = (_tMaxAutopick * 1000.0).ToString("0.0");
            ribbonTextBoxLarghezzaFinestraPick.Text = (_durataFinestraAutopick * 1000).ToString("0.0");
            // Index 0 is selected for VP waves and index 1 for any other TipoOnde.
            if (ClassPub.Progetto.TipoOnde == ETipoOnde.VP)
                ribbonComboBoxTipoOnde.SelectedIndex = 0;
            else
                ribbonComboBoxTipoOnde.SelectedIndex = 1;

            
            if (ribbonComboBoxCriticalDistance.Items.Count > 0)
            {
                // Index 1 when critical distance is computed, index 0 otherwise.
                if (ClassPub.Progetto.CalcolaCriticalDistance)
                    ribbonComboBoxCriticalDistance.SelectedIndex = 1;
                else
                    ribbonComboBoxCriticalDistance.SelectedIndex = 0;
            }
            _saltaEventi = true;
            ribbonToggleButtonGrigliaTracce.Pressed = ClassPub.Progetto.GrigliaTRacce;
            ribbonToggleButtonGrigliaDromocrone.Pressed = ClassPub.Progetto.GrigliaDromocrone;
            ribbonToggleButtonGrigliaProfilo.Pressed = ClassPub.Progetto.GrigliaProfilo;
            _saltaEventi = false;
           
            // Cleared last, after every control update, so the empty project starts unmodified and
            // with no undo steps.
            _fileModificato = false;
            ClassUndoRedo.Clear();
        }
        #region  combo 
       
  
        /// <summary>
        /// Entry 0 means all shots and entry k stands for pick[k-1], numbered from 1; for example,
        /// 3 shots give Tutti, 1, 2, 3.
        /// </summary>
        private void resetComboBattute()
        {
            ribbonComboBoxBattute.Items.Clear();
            ribbonComboBoxBattute.Items.Add(Lr(5052, "Tutti"));
            
            for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
                ribbonComboBoxBattute.Items.Add((i + 1).ToString());
            ribbonComboBoxBattute.SelectedIndex = 0;
        }
        /// <summary>
        /// Index 0 means all traces, followed by one entry per geophone position. The
        /// critical-distance combo is shown only for CriticalDistance or Intercetta processing.
        /// </summary>
        private void setComboTracce()
        {
            double[] up = ClassPub.Progetto.PosizioniXGeofoni;
            ribbonComboBoxVisualizzaTraccia.Items.Clear();
            ribbonComboBoxVisualizzaTraccia.Items.Add(Lr(5058, "Tutte"));
            for (int i = 0; i < up.Length; i++)
                ribbonComboBoxVisualizzaTraccia.Items.Add(Lr(2524, "Traccia") + " " + (i + 1).ToString());
            ribbonComboBoxVisualizzaTraccia.SelectedIndex = 0;
            if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.CriticalDistance ||
                ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Intercetta)
                ribbonComboBoxCriticalDistance.Visible = true;
            else
                ribbonComboBoxCriticalDistance.Visible = false;
        }
        /// <summary>
        /// Fills the three highlight choices and selects the one matching the current EvidenziaOnda
        /// option: Positiva 0, Negativa 1, Nessuna 2.
        /// </summary>
        private void setComboVisOnda()
        {
            ribbonComboBoxEvidenziaOnda.Items.Clear();
            ribbonComboBoxEvidenziaOnda.Items.Add(Lr(5059, "Positiva"));
            ribbonComboBoxEvidenziaOnda.Items.Add(Lr(5060, "Negativa"));
            ribbonComboBoxEvidenziaOnda.Items.Add(Lr(5061, "Nessuna"));
            if (ClassOpzioniDisegno.Istanza().EvidenziaOnda == EEvidenziaOnda.Positiva)
                ribbonComboBoxEvidenziaOnda.SelectedIndex = 0;
            if (ClassOpzioniDisegno.Istanza().EvidenziaOnda == EEvidenziaOnda.Negativa)
                ribbonComboBoxEvidenziaOnda.SelectedIndex = 1;
            if (ClassOpzioniDisegno.Istanza().EvidenziaOnda == EEvidenziaOnda.Nessuna)
                ribbonComboBoxEvidenziaOnda.SelectedIndex = 2;
        }
        #endregion

        #region Apri / salva


        
        /// <summary>
        /// Same call as the plain open button, except that the startup path is passed as the second
        /// argument.
        /// </summary>
        private void ribbonButtonApriMainFolder_Click(object sender, EventArgs e)
        {
            Open("", System.Windows.Forms.Application.StartupPath);
        }
        private void ribbonButtonApri_Click(object sender, EventArgs e)
        {
            Open("", "");
        }
        private void ribbonButtonSalvaConNome_Click(object sender, EventArgs e)
        {
            // An empty name goes through the file dialog, as a project without a file does; the
            // plain save button passes the open file name instead.
            save("");
        }
        private void ribbonButtonSalva_Click(object sender, EventArgs e)
        {
            save(_fileAperto);
        }
       
 
        #endregion
        /// <summary>
        /// Refuses to transport when CheckPicking reports a missing first arrival, naming the shot
        /// and the geophone position. After transporting, a failed input check only warns: the
        /// shifted curves are still enabled and drawn, and the project is marked modified.
        /// </summary>
        private void ribbonButtonTrasporta_Click(object sender, EventArgs e)
        {
            int Battuta;
            float posizione;
            if (!CheckPicking(out Battuta, out posizione))
            {
                System.Windows.Forms.MessageBox.Show(string.Format(Lr(5158, "Non è stato assegnato il primo arrivo per la battuta {0} sul geofono a {1} m"), Battuta,posizione),
                    System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK,
                    MessageBoxIcon.Asterisk);
                return;
            } 
            TrasportaDromocrone(); 
            if (!CheckCorrettzzaInput())
            {
                System.Windows.Forms.MessageBox.Show(Lr(5062, "L'input dei dati non è corretto.") + " " + 
                    Lr(5063, "Verificare che sia stato definito lo stesso numero di strati per le dromocrone dirette e inverse."),
                    System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK,
                    MessageBoxIcon.Asterisk);
            }
            ClassOpzioniDisegno.Istanza().DromocroneTraslate = true;
            ribbonCheckBoxDromocroneTraslate.Checked = ClassOpzioniDisegno.Istanza().DromocroneTraslate;

            DisegnaDromocrone();
            _fileModificato = true;
        }
        /// <summary>
        /// Stores the toggle in the drawing options and redraws the curves with the new setting.
        /// </summary>
        private void ribbonCheckBoxDromocroneTraslate_CheckedChanged(object sender, EventArgs e)
        {
            ClassOpzioniDisegno.Istanza().DromocroneTraslate = ribbonCheckBoxDromocroneTraslate.Checked;
            DisegnaDromocrone();
        }
 

        private void ribbonButtonPosizioneGeofoni_Click(object sender, EventArgs e)
        {
            setPosizioneGeofoni();
        }
    }
}
