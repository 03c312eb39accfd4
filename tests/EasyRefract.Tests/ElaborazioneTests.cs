/*
 * Drives the whole processing on synthetic shots from Programma.ScriviScoppio: import, automatic
 * picking, layer breaks on the travel-time chart, and the computations for one, two and three
 * shots. The expected numbers come from the model in PrimoArrivo, a 500 m/s layer over 2000 m/s at
 * 5 m depth. Its direct wave and head wave cross where d/500 = d/2000 + 0.01936 s, about 12.9 m
 * from the source. Chart clicks are turned from data coordinates into pixels and sent to the MDI's
 * mouse handler. Results are read from the project and from the MDI's private grids and charts.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using EasyRefract;
using Xunit;

public class ElaborazioneTests
{
    /// <summary>The user imports the shot with its source at xSorgente and picks it automatically.</summary>
    internal static void ImportaEPicca(Programma p, double xSorgente)
    {
        TracceTests.Importa(p, xSorgente);
        // The pick window width is typed before picking, as the user would.
        p.Campo<C1.Win.C1Ribbon.RibbonTextBox>("ribbonTextBoxLarghezzaFinestraPick").Text = "2";
        p.Clic("ribbonButtonPickingAutomatico_Click");
    }

    static double Velocita(Node a, Node b)
    {
        // Apparent velocity of the segment, |Δx/Δt| in m/s; for example, 10 m over 0.02 s gives
        // 500.
        return Math.Abs((b.X - a.X) / (b.Time - a.Time));
    }

    [Fact]
    public void Dromocrone_TwoLayersSplitAutomaticallyAtTheCrossoverWithTheirVelocities()
    {
        using (Programma p = new Programma())
        {
            ImportaEPicca(p, 0);
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTabtracceDromocrone").SelectedIndex = 1;
            // The toolbar drop-down whose text holds "5100" and its item holding "5102" leave the
            // pick with exactly one break.
            p.Barra("5100", "5102");
            ClassPick pick = p.Progetto.pick[0];
            Assert.Equal(1, pick.getNumInterruzioni());
            double[] x, t;
            List<Node> v = pick.VerticiRegressione(0, out x, out t);
            Assert.Equal(3, v.Count);
            // The break vertex falls near the 12.9 m crossover, with 500 m/s before it and 2000
            // m/s after it.
            Assert.InRange(v[1].X, 11, 15);
            Assert.InRange(Velocita(v[0], v[1]), 480, 520);
            Assert.InRange(Velocita(v[1], v[2]), 1900, 2100);
            Assert.InRange(pick.velocitaPrimoStrato(0), 480, 520);
            Assert.Equal(ENomeStrato.Str1, pick.List[0].StratoID);
            // Index 23 is the last geophone, at 48 m, well past the crossover.
            Assert.Equal(ENomeStrato.Str2, pick.List[23].StratoID);
            Assert.NotEmpty(p.Campo<C1.Win.C1Chart.C1Chart>("c1ChartDromocrone").ChartGroups.Group0.ChartData.SeriesList.Cast<object>());

            // The user deletes the break, then assigns one at 20 m, clicking the shot's curve.
            p.Clic("c1CommandElimina_Click");
            // The delete command is active, so clicking the curve at the break removes it.
            ClicSullaCurva(p, v[1].X);
            Assert.Equal(0, pick.getNumInterruzioni());
            p.Clic("c1CommandAssegna_Click");
            ClicSullaCurva(p, 20);
            Assert.True(pick.findInterruzione(20));
            // Index 9 is the geophone at 2·(9+1) = 20 m, and the break pick itself gets the Str12
            // mark.
            Assert.Equal(ENomeStrato.Str12, pick.List[9].StratoID);
            // A click away from every curve adds no break.
            ClicNelGrafico(p, 40, 0.005);
            Assert.Equal(1, pick.getNumInterruzioni());
            Assert.Empty(p.Errori);
        }
    }

    static byte[] Png(System.Drawing.Image img)
    {
        // Images are compared as PNG bytes, so two images match only when their pixels are encoded
        // the same way.
        var ms = new System.IO.MemoryStream();
        img.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
        return ms.ToArray();
    }

    static void ClicSullaCurva(Programma p, double x)
    {
        // The click lands exactly on the model arrival time at x.
        ClicNelGrafico(p, x, Programma.PrimoArrivo(x));
    }

    static void ClicNelGrafico(Programma p, double x, double t)
    {
        var chart = p.Campo<C1.Win.C1Chart.C1Chart>("c1ChartDromocrone");
        int px = 0, py = 0;
        // Group1's axes turn the data point into chart pixels for the synthetic MouseDown.
        chart.ChartGroups.Group1.DataCoordToCoord(x, t, ref px, ref py);
        p.Chiama("c1Chart1_MouseDown", chart, new System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, px, py, 0));
    }

    [Fact]
    public void Intercetta_OneShotGivesTheLayerThicknessVelocitiesModuliAndTheSection()
    {
        using (Programma p = new Programma())
        {
            ImportaEPicca(p, 0);
            p.Clic("c1CommandCalcoloAutomatrico2Strati_Click");
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 2;
            // The first message is the one from the start; the computation must add none.
            Assert.Empty(p.Messaggi.Skip(1));
            // Layer 2 lies at the model's 5 m depth and has the refractor's 2000 m/s velocity.
            Assert.InRange(p.Progetto.stratiGRM[2].Zg[0], 4.5, 5.5);
            Assert.InRange(p.Progetto.stratiGRM[2].Vn, 1900, 2100);
            var ris = p.Campo<C1.Win.C1FlexGrid.C1FlexGrid>("c1FlexGridRis");
            Assert.Equal(3, ris.Cols.Count);
            Assert.InRange(double.Parse((string)ris[1, 1]), 4.5, 5.5);
            var moduli = p.Campo<C1.Win.C1FlexGrid.C1FlexGrid>("c1FlexGridModuli");
            Assert.InRange(double.Parse((string)moduli[3, 1]), 480, 520);
            Assert.True(double.Parse((string)moduli[5, 1]) > 0);
            // The bulk modulus is density * (Vp² - 4/3 Vs²), in MPa.
            double[] m = Enumerable.Range(2, 6).Select(r => double.Parse((string)moduli[r, 1])).ToArray();
            double m0 = m[0] * (m[1] * m[1] - 4.0 / 3 * m[2] * m[2]) / 1e6;
            Assert.InRange(m[5], m0 - 0.1, m0 + 0.1);
            // The section drawn in the MDI's private UserControl1 must hold entities; if the field
            // is not a UserControl1, null makes the assertion fail.
            Assert.NotEmpty(p.Mdi.GetType().GetField("userControl11", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)
                .GetValue(p.Mdi) is UserControl1 u ? u.axVDPro1.ActiveDocument.Entities : null);
            Assert.Empty(p.Errori);
        }
    }

    [Fact]
    public void Reciproco_TwoOppositeShotsGiveTheRefractorDepthUnderTheGeophones()
    {
        using (Programma p = new Programma())
        {
            ImportaEPicca(p, 0);
            p.Clic("c1CommandAdd_Click");
            // The second source, at 50 m, lies beyond the last geophone at 48 m and faces the
            // first shot.
            ImportaEPicca(p, 50);
            p.Clic("c1CommandCalcoloAutomatrico2Strati_Click");
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 2;
            Assert.Equal(ETipoElaborazione.Reciproco, p.Progetto.TipoEaborazione);
            Assert.Empty(p.Messaggi.Skip(1));
            double[] z = p.Progetto.stratiGRM[2].Zg;
            // Geophones 9 to 16 (18 to 32 m) are past the 12.9 m crossover from both sources, 0 m
            // and 50 m, so both shots see the refractor there.
            Assert.All(z.Skip(8).Take(8), d => Assert.InRange(d, 4, 6));
            Assert.InRange(p.Progetto.stratiGRM[2].Vn, 1800, 2200);
            Assert.InRange(p.Progetto.VelocitaPrimoStrato, 450, 550);

            // Saved and opened again, the project keeps its breaks and is computed again.
            string f = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "er-" + Guid.NewGuid().ToString("N") + ".rft");
            p.NomeFile = f;
            p.Clic("ribbonButtonSalvaConNome_Click");
            // Opening the saved file rebuilds the project, so the equal depths show that the
            // computation is repeated from the saved breaks.
            p.Chiama("Open", f, "");
            Assert.Equal(2, p.Progetto.pick.Count);
            Assert.Equal(1, p.Progetto.pick[1].getNumInterruzioni());
            Assert.Equal(z, p.Progetto.stratiGRM[2].Zg);
            Assert.Empty(p.Errori);
        }
    }

    [Fact]
    public void Grm_ThreeShotsGiveTheRefractorAtTheOptimumXY()
    {
        using (Programma p = new Programma())
        {
            ImportaEPicca(p, 0);
            p.Clic("c1CommandAdd_Click");
            ImportaEPicca(p, 25);
            p.Clic("c1CommandAdd_Click");
            ImportaEPicca(p, 50);
            p.Clic("c1CommandCalcoloAutomatrico2Strati_Click");
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 2;
            Assert.Equal(ETipoElaborazione.GRM, p.Progetto.TipoEaborazione);
            // The XY button sets the optimum XY, which must fall between 0 and 24 m.
            p.Chiama("c1ButtonXY_Click", null, EventArgs.Empty);
            Assert.InRange(p.Progetto.XY, 0, 24);
            // Geophones 7 to 12 lie at 14 to 24 m.
            Assert.All(p.Progetto.stratiGRM[2].Zg.Skip(6).Take(6), d => Assert.InRange(d, 4, 6));
            Assert.InRange(p.Progetto.stratiGRM[2].Vn, 1800, 2200);
            Assert.NotEmpty(p.Campo<C1.Win.C1Chart.C1Chart>("c1ChartTV").ChartGroups.Group0.ChartData.SeriesList.Cast<object>());
            Assert.Empty(p.Messaggi.Skip(1));
            Assert.Empty(p.Errori);

            // Printing only the velocity and time-depth functions gives their two charts.
            p.Modale = f => f.BeginInvoke((Action)(() =>
            {
                var lista = ((FormCheckPreview)f).lista;
                for (int i = 0; i < lista.Items.Count; i++)
                    lista.SetItemChecked(i, ((string)lista.Items[i]).StartsWith("Funzione"));
                ((System.Windows.Forms.Button)f.AcceptButton).PerformClick();
            }));
            p.Chiama("StampaGrafici");
            // The printed list Blist must hold exactly the TV and TG chart images, in that order.
            Assert.Equal(new[] { "c1ChartTV", "c1ChartTG" }.Select(c => Png(p.Campo<C1.Win.C1Chart.C1Chart>(c).GetImage(System.Drawing.Imaging.ImageFormat.Bmp))),
                p.Campo<List<System.Drawing.Image>>("Blist").Select(Png));
        }
    }
}
