/*
 * Builds the chart of pick times against position for the loaded project, checks picks and the
 * Diretti and Inversi arrays for completeness, and sets up the main form when it loads.
 * DisegnaDromocrone reads the axis range from the ribbon boxes, clears the chart, puts the pick
 * points of each shot into Group1, and puts the VerticiRegressione segments and the optional
 * Diretti/Inversi curves into Group0. It then fixes the axes and calls AggiungiSorgetiGeofoni
 * last, which adds source and geophone markers to Group0. All of this goes through the shared
 * ClassPub.Progetto object. The _minx and _maxx fields are assigned only at the end of
 * DisegnaDromocrone, so any automatic X range in one call uses the values left by the previous
 * call.
 */
using Dormeto.xDirectCad;
using static Dormeto.xDirectCad.GCadPrint;
using static Dormeto.xDirectCad.PrintValues;
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Chart;
using EasyRefract.Properties;
using Dormeto.Translation;
using GeoDropBoxLogin;

namespace EasyRefract
{

    public partial class MDI : C1.Win.C1Ribbon.C1RibbonForm
    {
        void DisegnaDromocrone()
        {
            // Each redraw starts from the ribbon box text, so values typed there replace the
            // stored range before anything is drawn.
            ClassPub.Progetto.MinXDromocrone = Convert.ToDecimal(ClassUtility.Valr(ribbonNumericBoxMinXDromocrone.Text));
            ClassPub.Progetto.MaxXDromocrone = Convert.ToDecimal(ClassUtility.Valr(ribbonNumericBoxMaxXDromocrone.Text));
            ClassPub.Progetto.StepXDromocrone = Convert.ToDecimal(ClassUtility.Valr(ribbonNumericBoxstepXDromocrone.Text));
            // A zero step resets the whole X range to 0, 0, 0. The "both limits zero" test further
            // down treats that as the signal to compute the X range automatically.
            if (ClassPub.Progetto.StepXDromocrone == 0)
            {
                ClassPub.Progetto.MinXDromocrone = 0;
                ClassPub.Progetto.MaxXDromocrone = 0;
                ClassPub.Progetto.StepXDromocrone = 0;
            }
            ClassPub.Progetto.MinYDromocrone = Convert.ToDecimal(ClassUtility.Valr(ribbonNumericBoxMinYDromocrone.Text));
            ClassPub.Progetto.MaxYDromocrone = Convert.ToDecimal(ClassUtility.Valr(ribbonNumericBoxMaxYDromocrone.Text));
            ClassPub.Progetto.StepYDromocrone = Convert.ToDecimal(ClassUtility.Valr(ribbonNumericBoxstepYDromocrone.Text));
            // The Y range follows the same rule: a zero step resets it to 0, 0, 0, which asks for
            // an automatic Y range below.
            if (ClassPub.Progetto.StepYDromocrone == 0)
            {
                ClassPub.Progetto.MinYDromocrone = 0;
                ClassPub.Progetto.MaxYDromocrone = 0;
                ClassPub.Progetto.StepYDromocrone = 0;
            }
            // Group0 is cleared here and again just before the segments are drawn, and Group1 is
            // cleared below. Every call therefore rebuilds the chart from nothing instead of
            // adding to old series.
            c1ChartDromocrone.ChartGroups.Group0.ChartData.SeriesList.Clear();
            int indexBattuta = 0;
            // maxy keeps the largest pick time plotted across all drawn shots, starting from 0,
            // and later becomes the top of the automatic Y range.
            double maxy = 0;
            c1ChartDromocrone.ChartArea.AxisX.GridMinor.Visible = false;
            c1ChartDromocrone.ChartArea.AxisX.GridMajor.Visible = true;
            c1ChartDromocrone.ChartArea.AxisX.AutoMajor = true;
            c1ChartDromocrone.ChartArea.AxisX.AutoMinor = true;

            c1ChartDromocrone.ChartArea.AxisY.GridMinor.Visible = true;
            c1ChartDromocrone.ChartArea.AxisY.GridMajor.Visible = true;
            c1ChartDromocrone.ChartArea.AxisY.Reversed = false;
            c1ChartDromocrone.ChartArea.AxisY.AutoMajor = true;
            c1ChartDromocrone.ChartArea.AxisY.AutoMin = true;
            c1ChartDromocrone.ChartArea.AxisY.ScrollBar.Visible = false;
            c1ChartDromocrone.Legend.Visible = true;
            getIndexScoppioVicino(true);
            getIndexScoppioVicino(false);

            ChartDataSeries serie;
            PointF[] v;
            // Both arrays are indexed by trace number minus one, so they must hold one entry per
            // geophone trace.
            double[] posizioniX = ClassPub.Progetto.PosizioniXGeofoni;
            double[] posizioniZ = ClassPub.Progetto.PosizioniZGeofoni;
            // Group1 holds one series of pick points per drawn shot. Group0, filled further down,
            // holds the line segments and markers.
            ChartGroup g = c1ChartDromocrone.ChartGroups.Group1;
            g.ChartData.SeriesList.Clear();
            // disegno le dromocrone
            try
            {
                foreach (ClassPick p in ClassPub.Progetto.pick)
                {
                    // Shot numbers are 1-based and follow the pick list, as the shot combo and
                    // tabs do. In the shot combo, index 0 means all shots and index k means shot
                    // k only. Shots with no picks are skipped.
                    indexBattuta++;
                    if (p.List.Count == 0)
                        continue;
                    // Each pick takes the position of the geophone of its trace, by its trace
                    // number, so a geophone with no pick leaves the others in place.
                    for (int i = 0; i < p.List.Count; i++)
                    {
                        // A trkId of 0 or above the geophone count throws here. The catch below
                        // then ends the drawing of this and all later shots, keeping the series
                        // already added.
                        p.List[i].X = posizioniX[p.List[i].trkId - 1];
                        p.List[i].Z = posizioniZ[p.List[i].trkId - 1];
                    }
                    // Positions are refreshed for every shot, shown or not, because the update
                    // above runs before this filter.
                    if (ribbonComboBoxBattute.SelectedIndex == 0 || indexBattuta == ribbonComboBoxBattute.SelectedIndex)
                    {
                        if (p.Enabled)
                        {

                            // ShotID and Colore are rewritten on every draw from the shot's
                            // position in the list, so reordering the list renumbers the shots.
                            p.ShotID = indexBattuta;
                            p.Colore = ClassOpzioniDisegno.Istanza().getColorBattuta(indexBattuta);
                            p.setDirettiInversi();
                            List<Node> lista = new List<Node>();
                            // Type 0 keeps all picks, type 1 keeps only nodes with Inverso false,
                            // and type 2 keeps only nodes with Inverso true. Any other index
                            // leaves lista empty, and an empty series is still added.
                            switch (ribbonComboBoxTipoDromocrone.SelectedIndex)
                            {
                                case 0:
                                    lista = p.List;
                                    break;
                                case 1:
                                    lista = p.List.Where(n => !n.Inverso).ToList();
                                    break;
                                case 2:
                                    lista = p.List.Where(n => n.Inverso).ToList();
                                    break;
                            }
                            v = new PointF[lista.Count()];
                            for (int i = 0; i < lista.Count; i++)
                            {
                                v[i].X = (float)lista[i].X;
                                v[i].Y = (float)lista[i].Time;

                                // Because maxy starts at 0, only positive times can raise it;
                                // all-negative times leave the automatic Y maximum at 0.02.
                                if (v[i].Y > maxy)
                                    maxy = v[i].Y;
                            }
                            serie = g.ChartData.SeriesList.AddNewSeries();
                            serie.PointData.CopyDataIn(v);
                            serie.SymbolStyle.Shape = (SymbolShapeEnum)9;
                            Color c = ClassOpzioniDisegno.Istanza().getColorBattuta(indexBattuta);
                            // With DromocroneTraslate on, the shot colour keeps its RGB but gets
                            // alpha 80 of 255, so the points are drawn faint.
                            if (ClassOpzioniDisegno.Istanza().DromocroneTraslate)
                                c = Color.FromArgb(80, (int)c.R, (int)c.G, (int)c.B);
                            serie.SymbolStyle.Color = c;
                            serie.LineStyle.Color = c;
                            // The Shots option decides whether a shot's points are joined by a
                            // line or shown as bare symbols.
                            if (ClassOpzioniDisegno.Istanza().Shots)
                                serie.LineStyle.Pattern = LinePatternEnum.Solid;
                            else
                                serie.LineStyle.Pattern = LinePatternEnum.None;
                            serie.Label = Lr(5041, "Battuta") + " " + p.ShotID;
                            // The Tag carries the same 1-based shot number as the label.
                            serie.Tag = p.ShotID;
                        }
                    }
                }
            }
            catch (Exception)
            {

            }
            ChartGroup gs;
            // Group0 receives the segments of each drawn shot, the curves from Diretti/Inversi
            // and, at the end of the method, the source and geophone markers.
            gs = c1ChartDromocrone.ChartGroups.Group0;
            gs.ChartData.SeriesList.Clear();
            try
            {
                int indexMin = 0;
                // Combo index 0 covers every shot, from 0 up to Count. Index k covers only
                // pick[k-1]; for example, index 3 gives indexMin 2 and indexMax 3.
                int indexMax = ClassPub.Progetto.pick.Count;
                if (ribbonComboBoxBattute.SelectedIndex != 0)
                {
                    indexMin = ribbonComboBoxBattute.SelectedIndex - 1;
                    indexMax = indexMin + 1;
                }
                // indexMax is -1 only when the combo has no selection: SelectedIndex -1 gives
                // indexMin -2 and indexMax -1. The method then returns before the axes, the ribbon
                // boxes and the markers are set.
                if (indexMax == -1)
                    return;
                for (int i = indexMin; i < indexMax; i++)
                {
                    ClassPick p = ClassPub.Progetto.pick[i];
                    if (p.Enabled)
                    {
                        // j selects the argument 0 or 1 passed to VerticiRegressione. Argument 0
                        // is allowed for types 0 and 1 and argument 1 for types 0 and 2, matching
                        // the node filter of the pick points above.
                        for (int j = 0; j < 2; j++)
                        {
                            int index = 0;
                            double[] dx;
                            double[] tRcf;
                            List<Node> vertici = new List<Node>();
                            // When the type combo excludes this j, vertici stays empty and nothing
                            // is drawn for it.
                            if (ribbonComboBoxTipoDromocrone.SelectedIndex == 0 || ribbonComboBoxTipoDromocrone.SelectedIndex == 1)
                            {
                                if (j == 0)
                                {
                                    index = 0;
                                    vertici = p.VerticiRegressione(index, out dx, out tRcf);
                                }
                            }
                            if (ribbonComboBoxTipoDromocrone.SelectedIndex == 0 || ribbonComboBoxTipoDromocrone.SelectedIndex == 2)
                            {
                                if (j == 1)
                                {
                                    index = 1;
                                    vertici = p.VerticiRegressione(index, out dx, out tRcf);
                                }
                            }
                            Font fontn = new Font(Font, FontStyle.Bold);
                            Color c = Color.Black;
                            List<PointF> punti = new List<PointF>();
                            // Turning the Dromocrone option off suppresses every segment while
                            // still drawing the pick points.
                            if (vertici.Count > 0 && ClassOpzioniDisegno.Istanza().Dromocrone)
                            {
                                for (int k = 0; k < vertici.Count - 1; k++)
                                {
                                    punti.Clear();
                                    // Segments shorter than 0.01 in X are skipped. For example,
                                    // vertices at X 12.000 and 12.005 give no series.
                                    double distanza = Math.Abs(vertici[k].X - vertici[k + 1].X);
                                    if (distanza < 0.01)
                                        continue;
                                    punti.Add(new PointF((float)vertici[k].X, (float)vertici[k].Time));
                                    punti.Add(new PointF((float)vertici[k + 1].X, (float)vertici[k + 1].Time));

                                    // Each segment becomes its own two-point series, so that each
                                    // one can take the colour of its own layer.
                                    serie = gs.ChartData.SeriesList.AddNewSeries();
                                    serie.PointData.CopyDataIn(punti.ToArray());
                                    // Only segments from argument 0 of the first shot in range get
                                    // legend entries, labelled by their StratoID. All other
                                    // segments stay out of the legend, so the layers are listed
                                    // from a single shot.
                                    if (index == 0 && i == indexMin)
                                    {
                                        c = ClassOpzioniDisegno.Istanza().getColoreStrato(vertici[k].StratoID);

                                        serie.LegendEntry = true;
                                        serie.Label = Lr(5045, "Strato") + " " + ((Int32)vertici[k].StratoID).ToString();
                                    }
                                    else if (index == 0)
                                    {
                                        c = ClassOpzioniDisegno.Istanza().getColoreStrato(vertici[k].StratoID);
                                        serie.LegendEntry = false;
                                    }
                                    else
                                    {
                                        // Segments from argument 1 take their colour from the end
                                        // vertex's StratoID rather than the start vertex's.
                                        c = ClassOpzioniDisegno.Istanza().getColoreStrato(vertici[k + 1].StratoID);
                                        serie.LegendEntry = false;
                                    }
                                    if (ClassOpzioniDisegno.Istanza().DromocroneTraslate)
                                        c = Color.FromArgb(80, (int)c.R, (int)c.G, (int)c.B);
                                    serie.LineStyle.Color = c;
                                    serie.SymbolStyle.Shape = (SymbolShapeEnum)12;
                                    // Symbols are always black, faint when DromocroneTraslate is
                                    // on, whatever the line colour.
                                    c = Color.Black;
                                    if (ClassOpzioniDisegno.Istanza().DromocroneTraslate)
                                        c = Color.FromArgb(80, (int)c.R, (int)c.G, (int)c.B);
                                    serie.SymbolStyle.Color = c;
                                    bool v2 = ClassOpzioniDisegno.Istanza().Velocita;
                                }
                            }
                        }
                    }
                }
                // This second pass draws curves from the project-wide Diretti (j 0) or Inversi (j
                // 1) arrays rather than per shot, and skips a side that the type combo excludes.
                for (int j = 0; j < 2; j++)
                {
                    if (ribbonComboBoxTipoDromocrone.SelectedIndex == 1 && j == 1)
                        continue;
                    if (ribbonComboBoxTipoDromocrone.SelectedIndex == 2 && j == 0)
                        continue;
                    // Drawn only with DromocroneTraslate on and Diretti set. For j 1, Inversi is
                    // read with Diretti's row count, so it needs at least that many rows.
                    if (ClassOpzioniDisegno.Istanza().DromocroneTraslate && ClassPub.Progetto.Diretti != null)
                        for (int n = 2; n <= 5; n++) // Esclude il substrato
                        {
                            // n 2 to 5 read columns 0 to 3 and pair them with layers Str2 to Str5.
                            // The row count is the first dimension of Diretti.
                            PointF[] v1 = new PointF[ClassPub.Progetto.Diretti.GetUpperBound(0) + 1];
                            ENomeStrato l = ENomeStrato.Str1;
                            switch (n)
                            {
                                case 2:
                                    for (int i = 0; i < v1.Length; i++)
                                    {
                                        if (j == 0)
                                            v1[i] = ClassPub.Progetto.Diretti[i, 0];
                                        else
                                            v1[i] = ClassPub.Progetto.Inversi[i, 0];
                                    }
                                    l = ENomeStrato.Str2;
                                    break;
                                case 3:
                                    for (int i = 0; i < v1.Length; i++)
                                    {
                                        if (j == 0)
                                            v1[i] = ClassPub.Progetto.Diretti[i, 1];
                                        else
                                            v1[i] = ClassPub.Progetto.Inversi[i, 1];
                                    }
                                    l = ENomeStrato.Str3;
                                    break;
                                case 4:
                                    for (int i = 0; i < v1.Length; i++)
                                    {
                                        if (j == 0)
                                            v1[i] = ClassPub.Progetto.Diretti[i, 2];
                                        else
                                            v1[i] = ClassPub.Progetto.Inversi[i, 2];
                                    }
                                    l = ENomeStrato.Str4;
                                    break;
                                case 5:
                                    for (int i = 0; i < v1.Length; i++)
                                    {
                                        if (j == 0)
                                            v1[i] = ClassPub.Progetto.Diretti[i, 3];
                                        else
                                            v1[i] = ClassPub.Progetto.Inversi[i, 3];
                                    }
                                    l = ENomeStrato.Str5;
                                    break;
                            }
                            if (v1 != null)
                            {
                                List<PointF> punti = new List<PointF>();
                                Color c = Color.Black;
                                // Consecutive rows form two-point series coloured by layer l and
                                // kept out of the legend. For example, 24 rows give 23 series per
                                // layer and side.
                                for (int i = 0; i < v1.Length - 1; i++)
                                {
                                    punti.Clear();
                                    punti.Add(v1[i]);
                                    punti.Add(v1[i + 1]);
                                    c = ClassOpzioniDisegno.Istanza().getColoreStrato(l);
                                    // dromocrona
                                    serie = gs.ChartData.SeriesList.AddNewSeries();
                                    serie.PointData.CopyDataIn(punti.ToArray());
                                    serie.LineStyle.Color = c;
                                    serie.SymbolStyle.Shape = (SymbolShapeEnum)12;
                                    serie.SymbolStyle.Color = Color.Black;
                                    serie.LegendEntry = false;
                                    serie.Label = Lr(5048, "Dromocrona traslata");
                                }
                            }
                        }
                }
            }
            catch (Exception)
            {

            }
            // The automatic Y range runs from 0 to maxy plus 0.02 s. For example, a largest pick
            // of 0.087 gives 0.107.
            _miny = 0;
            _maxy = (maxy + 0.02);
            // The automatic X range uses _minx and _maxx as they stand before this call, since
            // they are assigned only further down. The maximum is rounded up, so 47.5 becomes 48.
            if (ClassPub.Progetto.MinXDromocrone == 0 && ClassPub.Progetto.MaxXDromocrone == 0)
            {
                ClassPub.Progetto.MinXDromocrone = Convert.ToDecimal(_minx);
                ClassPub.Progetto.MaxXDromocrone = Convert.ToDecimal(Math.Ceiling(_maxx));
                try
                {
                    // The X step is the spacing of the first two geophones, and it is negative
                    // when positions decrease. Fewer than two positions, or a missing array,
                    // throws and gives the fallback of 1.
                    ClassPub.Progetto.StepXDromocrone = Convert.ToDecimal(ClassPub.Progetto.PosizioniXGeofoni[1] - ClassPub.Progetto.PosizioniXGeofoni[0       ]);
                }
                catch (Exception)
                {
                    ClassPub.Progetto.StepXDromocrone = 1;
                }
            }
            if (ClassPub.Progetto.MinYDromocrone == 0 && ClassPub.Progetto.MaxYDromocrone == 0)
            {
                ClassPub.Progetto.MinYDromocrone = Convert.ToDecimal(_miny);
                ClassPub.Progetto.MaxYDromocrone = Convert.ToDecimal(Math.Round(_maxy, 4));
                // The automatic Y step is fixed at 0.005 s.
                ClassPub.Progetto.StepYDromocrone = 0.005m;
            }

            // The major grid spacing is updated only with at least two geophones. Otherwise the
            // old spacing stays and also becomes the X UnitMajor.
            if (ClassPub.Progetto.PosizioniXGeofoni != null && ClassPub.Progetto.PosizioniXGeofoni.Length > 1)
                c1ChartDromocrone.ChartArea.AxisX.GridMajor.Spacing = Convert.ToDouble(Math.Round(ClassPub.Progetto.StepXDromocrone, 4));
            c1ChartDromocrone.ChartArea.AxisX.UnitMajor = c1ChartDromocrone.ChartArea.AxisX.GridMajor.Spacing;
            c1ChartDromocrone.ChartArea.AxisX.UnitMinor = 1;

            // The Y minor spacing follows the step but stays hidden. Visibility of both major
            // grids follows GrigliaDromocrone.
            c1ChartDromocrone.ChartArea.AxisY.GridMinor.Spacing = Convert.ToDouble(ClassPub.Progetto.StepYDromocrone);
            c1ChartDromocrone.ChartArea.AxisY.GridMinor.Visible = false;
            c1ChartDromocrone.ChartArea.AxisY.GridMajor.Visible = ClassPub.Progetto.GrigliaDromocrone;

            c1ChartDromocrone.ChartArea.AxisX.GridMinor.Visible = false;
            c1ChartDromocrone.ChartArea.AxisX.GridMajor.Visible = ClassPub.Progetto.GrigliaDromocrone;
            c1ChartDromocrone.ChartArea.AxisY.UnitMajor = Convert.ToDouble(Math.Round(ClassPub.Progetto.StepYDromocrone, 4));
            c1ChartDromocrone.ChartArea.AxisX.Compass = (CompassEnum)1;
            c1ChartDromocrone.ChartArea.AxisX.Text = Lr(5042, "Posizione") + " [m]";
            c1ChartDromocrone.ChartArea.AxisY.Text = Lr(1731, "Tempo") + " [s]";
            c1ChartDromocrone.ChartArea.AxisY.Min = Convert.ToDouble(ClassPub.Progetto.MinYDromocrone);
            c1ChartDromocrone.ChartArea.AxisY.Max = Convert.ToDouble(ClassPub.Progetto.MaxYDromocrone);
            // _minx and _maxx are kept for the next automatic X range. pick[0] is read here, so
            // this point needs the list to hold at least one shot.
            _minx = ClassPub.Progetto.pick[0].PosizioneSorgente;
            // For GRM or Reciproco the range ends at the last shot's source. For Intercetta or
            // CriticalDistance it ends at the last geophone, or 0 when there are none. Other types
            // keep the previous _maxx.
            if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.GRM || ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Reciproco)
                _maxx = ClassPub.Progetto.pick[ClassPub.Progetto.pick.Count - 1].PosizioneSorgente;
            if (ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.Intercetta || ClassPub.Progetto.TipoEaborazione == ETipoElaborazione.CriticalDistance)
            {
                try
                {
                    _maxx = posizioniX[posizioniX.Length - 1];
                }
                catch (Exception)
                {
                    _maxx = 0;
                }
            }
            c1ChartDromocrone.ChartArea.AxisX.Min = Convert.ToDouble(ClassPub.Progetto.MinXDromocrone);
            c1ChartDromocrone.ChartArea.AxisX.Max = Convert.ToDouble(ClassPub.Progetto.MaxXDromocrone);
            // The secondary Y axis copies the main Y limits but is hidden.
            c1ChartDromocrone.ChartArea.AxisY2.Min = c1ChartDromocrone.ChartArea.AxisY.Min;
            c1ChartDromocrone.ChartArea.AxisY2.Max = c1ChartDromocrone.ChartArea.AxisY.Max;
            c1ChartDromocrone.ChartArea.AxisY2.Visible = false;

            // _saltaEventi is true only while the boxes are written back, since setting a Value
            // can raise the boxes' change events.
            _saltaEventi = true;
            ribbonNumericBoxMinXDromocrone.Value = ClassPub.Progetto.MinXDromocrone;
            ribbonNumericBoxMaxXDromocrone.Value = ClassPub.Progetto.MaxXDromocrone;
            // Steps are shown as absolute values: a geophone spacing of -2 shows 2, while the
            // stored step keeps its sign.
            ribbonNumericBoxstepXDromocrone.Value = Math.Abs(ClassPub.Progetto.StepXDromocrone);
            ribbonNumericBoxMinYDromocrone.Value = ClassPub.Progetto.MinYDromocrone;
            ribbonNumericBoxMaxYDromocrone.Value = ClassPub.Progetto.MaxYDromocrone;
            ribbonNumericBoxstepYDromocrone.Value = Math.Abs(ClassPub.Progetto.StepYDromocrone);
            _saltaEventi = false;

            // The markers are added to Group0 after the segments, with -1 asking for every source.
            AggiungiSorgetiGeofoni(c1ChartDromocrone, -1);
        }
        /// <summary>
        /// Returns true when every shot's picks cover every geophone trace. Otherwise it returns
        /// false with the 1-based shot number and the X of the first uncovered geophone. Only shots
        /// whose pick count differs from the geophone count are scanned. For example, with 24
        /// geophones and shot 3 lacking trkId 7, it gives battuta 3 and geofono equal to
        /// posizioniX[6].
        /// </summary>
        Boolean CheckPicking(out Int32 battuta, out float geofono)
        {
            double[] posizioniX = ClassPub.Progetto.PosizioniXGeofoni;
            double[] posizioniZ = ClassPub.Progetto.PosizioniZGeofoni;
            int index = 0;
            geofono = -1;
            foreach (ClassPick p in ClassPub.Progetto.pick)
            {
                if (p.List.Count != posizioniX.Length)
                {
                    Boolean check = false;
                    for (int i = 0; i < posizioniX.Length; i++)
                    {
                        check = false;
                        // geofono is set before the search, so on failure it already holds the
                        // uncovered geophone's X.
                        geofono = (float)posizioniX[i];
                        for (int j = 0; j < p.List.Count; j++)
                        {
                            // Trace numbers are 1-based, so geophone index i matches trkId i + 1.
                            if (i + 1 == p.List[j].trkId)
                            {
                                check = true;
                                break;
                            }
                        }
                        if (!check)
                        {
                            battuta = index + 1;
                            return false;
                        }
                    }
                }
                index++;
            }
            // On success both outputs are -1.
            battuta = -1;
            geofono = -1;
            return true;
        }
        /// <summary>
        /// Returns false when, in any of columns 0 to 3, a row has a NaN Y in Diretti but not in
        /// Inversi, or the other way round. Both arrays are sized by Diretti's row count, so both
        /// must be set and Inversi needs at least that many rows.
        /// </summary>
        Boolean CheckCorrettzzaInput()
        {
            for (int n = 2; n <= 5; n++) // Esclude il substrato
            {
                PointF[] v1 = new PointF[ClassPub.Progetto.Diretti.GetUpperBound(0) + 1];
                PointF[] v2 = new PointF[ClassPub.Progetto.Diretti.GetUpperBound(0) + 1];
                // Pass j 0 fills v1 from Diretti and pass j 1 fills v2 from Inversi, both from the
                // same column.
                for (int j = 0; j < 2; j++)
                {
                    switch (n)
                    {
                        case 2:
                            for (int i = 0; i < v1.Length; i++)
                            {
                                if (j == 0)
                                    v1[i] = ClassPub.Progetto.Diretti[i, 0];
                                else
                                    v2[i] = ClassPub.Progetto.Inversi[i, 0];
                            }
                            break;
                        case 3:
                            for (int i = 0; i < v1.Length; i++)
                            {
                                if (j == 0)
                                    v1[i] = ClassPub.Progetto.Diretti[i, 1];
                                else
                                    v2[i] = ClassPub.Progetto.Inversi[i, 1];
                            }
                            break;
                        case 4:
                            for (int i = 0; i < v1.Length; i++)
                            {
                                if (j == 0)
                                    v1[i] = ClassPub.Progetto.Diretti[i, 2];
                                else
                                    v2[i] = ClassPub.Progetto.Inversi[i, 2];
                            }
                            break;
                        case 5:
                            for (int i = 0; i < v1.Length; i++)
                            {
                                if (j == 0)
                                    v1[i] = ClassPub.Progetto.Diretti[i, 3];
                                else
                                    v2[i] = ClassPub.Progetto.Inversi[i, 3];
                            }
                            break;
                    }
                }
                for (int i = 0; i < v1.Length; i++)
                {
                    // Rows where both sides are NaN, or both are numbers, pass the check.
                    if (float.IsNaN(v1[i].Y) && !float.IsNaN(v2[i].Y))
                        return false;
                    else if (!float.IsNaN(v1[i].Y) && float.IsNaN(v2[i].Y))
                        return false;
                }
                if (v1.Length != v2.Length)
                    return false;
            }
            return true;
        }
        /// <summary>
        /// Adds two marker series to the given chart's Group0 without clearing it, with every point
        /// at Y 0 from the default PointF. indexSorgenteSel -1 marks every source; any other value
        /// marks only the shot at that 0-based index.
        /// </summary>
        void AggiungiSorgetiGeofoni(C1Chart chart, int indexSorgenteSel)
        {

            List<PointF> v = new List<PointF>();
            for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
            {
                if (indexSorgenteSel == -1 || indexSorgenteSel == i)
                {
                    PointF p = new PointF();
                    p.X = (float)ClassPub.Progetto.pick[i].PosizioneSorgente;
                    v.Add(p);
                }
            }
            ChartDataSeries serie;
            serie = chart.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries();
            serie.PointData.CopyDataIn(v.ToArray());
            serie.SymbolStyle.Shape = (SymbolShapeEnum)6;
            serie.LineStyle.Pattern = LinePatternEnum.None;
            serie.SymbolStyle.Color = ClassOpzioniDisegno.Istanza().ColorePosSorgenti;
            serie.Label = Lr(5083, "Posizioni sorgenti");
            v = new List<PointF>();
            // Every geophone is marked whatever source is selected.
            for (int i = 0; i < ClassPub.Progetto.PosizioniXGeofoni.Length; i++)
            {
                PointF p = new PointF();
                p.X = (float)ClassPub.Progetto.PosizioniXGeofoni[i];
                v.Add(p);
            }
            serie = chart.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries();
            serie.PointData.CopyDataIn(v.ToArray());
            serie.SymbolStyle.Shape = (SymbolShapeEnum)4;
            serie.LineStyle.Pattern = LinePatternEnum.None;
            serie.SymbolStyle.Color = ClassOpzioniDisegno.Istanza().ColorePosGeofoni;
            serie.Label = Lr(5084, "Posizioni geofoni");
        }
        /// <summary>
        /// Static, so it can be called without a form instance; it passes the ID and the default
        /// text on to the ClassTranslate object.
        /// </summary>
        public static string Lr(int ID, string stringa = "")
        {
            return ClassTranslate.Translate().Lr(ID, stringa);
        }
        /// <summary>
        /// The setup steps run inside one try, so an exception shows its message and skips the
        /// remaining steps. The GeoDropBox setup after the try runs either way.
        /// </summary>
        private void MDI_Load(object sender, EventArgs e)
        {
            try
            {
                ribbonLabelCount.Text = "";
                Program.closeSplash();
                notifyIcon1.Text = System.Windows.Forms.Application.ProductName;
                ClassRegistrazione.notifyIcon = this.notifyIcon1;
                helpProvider1.HelpNamespace = Program.HelpFile;
                helpProvider1.SetHelpString(this, System.Windows.Forms.Application.ProductName);
                helpProvider1.SetShowHelp(this, true);
                ClassTranslate.Translate().translateForm(this);
                ClassTranslate.Translate().translateContextMenu(c1ContextMenu1);
                ClassTranslate.Translate().translateContextMenu(c1ContextMenu2);
                StatusButtonLanguage.Text = ClassTranslate.Translate().Lr(1300, "Lingua") + "-" + ClassTranslate.Translate().CurrentLanguage;
                // The four command links take their captions from IDs 5102 to 5105 with no default
                // text, and each tooltip repeats its caption.
                c1Command14.CommandLinks[0].Text = MDI.Lr(5102);
                c1Command14.CommandLinks[0].ToolTipText = c1Command14.CommandLinks[0].Text;
                c1Command14.CommandLinks[1].Text = MDI.Lr(5103);
                c1Command14.CommandLinks[1].ToolTipText = c1Command14.CommandLinks[1].Text;
                c1Command14.CommandLinks[2].Text = MDI.Lr(5104);
                c1Command14.CommandLinks[2].ToolTipText = c1Command14.CommandLinks[2].Text;
                c1Command14.CommandLinks[3].Text = MDI.Lr(5105);
                c1Command14.CommandLinks[3].ToolTipText = c1Command14.CommandLinks[3].Text;
                c1ChartDromocrone.ChartGroups.Group0.ChartData.SeriesList.Clear();
                ribbonTextBox1.Text = Lr(5021, "Questa barra può essere usata come scorciatoia per eseguire alcuni comandi.");
                WebBrowser1.SelectedLanguage = ClassTranslate.Translate().CurrentLanguage;
                c1ChartDromocrone.ChartGroups.Group0.ChartData.SeriesList.Clear();
                c1ChartDromocrone.ToolTip.Enabled = true;
                RibbonButtonAggiornamento.Text = "";
                RibbonLabelVersione.Text = "";
                RibbonButtonAggiornamento.Text = "";
                printSettings = new GCadPrintSettings(ClassTranslate.Translate().CurrentLanguage, DrawMeasureUnits.METERS, 0f, 100f, DrawingPosition.CENTER, 1, 1f);
                ClassBarraNavigazione.Setup(this, Program.HelpFile);
                // The navigation bar handlers are attached to ribbonTextBox1 right after
                // ClassBarraNavigazione.Setup.
                ribbonTextBox1.TextChanged += ClassBarraNavigazione.textBox_TextChanged;
                ribbonTextBox1.KeyPress += ClassBarraNavigazione.textBox_KeyPress;
                Nuovo();
                _ListaRecenti = Settings.Default.FileRecenti;
                // When the saved setting holds no collection, an empty one is used so
                // CaricaRecenti always has a list.
                if (_ListaRecenti == null)
                    _ListaRecenti = new System.Collections.Specialized.StringCollection();
                CaricaRecenti();
                // Pending messages are processed before and after a 500 ms pause, and then the
                // splash is closed a second time.
                System.Windows.Forms.Application.DoEvents();
                System.Threading.Thread.Sleep(500);
                System.Windows.Forms.Application.DoEvents();
                Program.closeSplash();
                System.Windows.Forms.Application.DoEvents();
                // The activation window appears only when the licence is not activated, and
                // timerdemo runs only in demo mode.
                if (!ClassRegistrazione.LicenzaGPA_WP.Activated)
                    ClassRegistrazione.MostraFinestraAttivazione();
                timerdemo.Enabled = ClassRegistrazione.demo;
                setRibbonButtoVerione();
                Program.aggiornamenti.Start(RibbonLabelVersione, RibbonButtonAggiornamento, RibbonButtonVersioneEControllo, ClassTranslate.Translate().CurrentLanguage, this);
                // Ribbon button handlers are attached here. Both export buttons share
                // ribbonButtonEsporta_Click.
                ribbonButtonExit2.Click += ribbonButtonEsci_Click_1;
                ribbonButtonNuovo1.Click += New_Click;
                ribbonButtonApri1.Click += ribbonButtonApri_Click;
                ribbonButtonApriMainFolder.Click += ribbonButtonApriMainFolder_Click;
                ribbonButtonSalva1.Click += ribbonButtonSalva_Click;
                ribbonButtonSalaConnome1.Click += ribbonButtonSalvaConNome_Click;
                ribbonButtonAnteprima1.Click += ribbonButtonAnteprima_Click;
                ribbonButtonEsporta.Click += ribbonButtonEsporta_Click;
                ribbonButtonEsportaAltriSoftware.Click += ribbonButtonEsporta_Click;
                ribbonButtonInviaEmail.Click += ribbonButtonInviaEmail_Click;
                timer1.Enabled = true;
                ((C1.Win.C1Command.C1Command)c1CommandImportaTracceVs).Text = ClassTranslate.Translate().Lr(5026, "");
                // The first command-line argument is opened only when its extension, upper-cased,
                // contains ".RFT"; "survey.rft" qualifies. Errors from this step are ignored.
                if (Program.cArgs != null && Program.cArgs.Length > 0)
                {
                    try
                    {
                        System.IO.FileInfo fi = new System.IO.FileInfo(Program.cArgs[0]);
                        if (fi.Extension.ToUpper().Contains(".RFT"))
                            Open(Program.cArgs[0], "");
                    }
                    catch (Exception)
                    {
                    }
                }
                else
                {
                   // Without arguments, only the DEMO version opens the example file from the
                   // Examples folder under the startup path.
                   if (ClassRegistrazione.VersionWP() == ClassRegistrazione.EVersion.DEMO)
                        Open(System.Windows.Forms.Application.StartupPath + "\\Examples\\DefaultExample.rft", "");
                }
                ribbonButtonCSV.Click += ribbonButtonEsportaCSV_Click;
                ((Control)userControl11.axVDPro1).MouseDown += AxVDPro1_MouseDown;
                ((Control)userControl11.axVDPro1).MouseUp += AxVDPro1_MouseUp;
                ((Control)userControl11.axVDPro1).MouseMove += AxVDPro1_MouseMove;
                ((UserControl)userControl11.axVDPro1).Load += AxVDPro1_Load;
                // The two items are fixed English text that translateForm does not reach, and
                // index 0 is selected.
                ribbonComboBoxCriticalDistance.Items.Clear();
                ribbonComboBoxCriticalDistance.Items.Add("Intercept time");
                ribbonComboBoxCriticalDistance.Items.Add("Critical distance");
                ribbonComboBoxCriticalDistance.SelectedIndex = 0;
                string result = "";
                ClassUsoSoftware.AgeExe(ref result);
            }
            catch (Exception exception)
            {
                MessageBox.Show(exception.Message);
            }
            // An upper-cased language of "IT" gives Italian tags; any other language gives
            // English.
            geodropbox = new ControlsManager(ClassTranslate.Translate().CurrentLanguage.ToUpper() == "IT" ? GeoDropBoxLogin.classes.Languages.LanguageTags.it : GeoDropBoxLogin.classes.Languages.LanguageTags.en);
            MGeoDropbox.AttachToC1Ribbon(geodropbox, c1Ribbon1, true);
            geodropbox.GeoDropBoxOpenEvent += Geodropbox_GeoDropBoxOpenEvent;
        }

        private void RibbonButtonAggiornamento_MouseEnter(object sender, EventArgs e)
        {
            // The tooltip appears only when the update check has left a non-empty warning.
            if (!string.IsNullOrEmpty(Program.aggiornamenti.WarningText))
            {
                ToolTipStatus.ToolTipIcon = ToolTipIcon.Info;
                ToolTipStatus.Show(Program.aggiornamenti.WarningText, c1StatusBar1);
            }
        }

        void AxVDPro1_Load(object sender, EventArgs e)
        {
            // Rulers are turned on when the drawing control loads; this handler is attached in
            // MDI_Load.
            userControl11.axVDPro1.ActiveDocument.ShowRulers = true;
        }
    }
}
