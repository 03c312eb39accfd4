using System;
using System.Linq;
using EasyRefract;
using Xunit;

public class TracceTests
{
    /// <summary>
    /// The user imports the shot written with its source at xSorgente into the selected shot, from
    /// the toolbar's import drop-down.
    /// </summary>
    internal static void Importa(Programma p, double xSorgente)
    {
        p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTab1").SelectedIndex = 1;
        p.NomeFile = Programma.ScriviScoppio(xSorgente);
        p.Barra("5026", "5026");
    }

    [Fact]
    public void Importa_ASeg2ShotGivesItsTracesGeophonesAndSourceAndShotsAreAddedAndRemoved()
    {
        using (Programma p = new Programma())
        {
            Importa(p, 0);
            Assert.Equal(24, p.Progetto.fle[0].Tracce.Count);
            Assert.Equal(Enumerable.Range(1, 24).Select(i => 2.0 * i), p.Progetto.PosizioniXGeofoni);
            Assert.Equal(0, p.Progetto.pick[0].PosizioneSorgente);
            Assert.Equal(24, p.Campo<C1.Win.C1Chart.C1Chart>("c1ChartTracce").ChartGroups.Group0.ChartData.SeriesList.Count - 2);
            // New asks to save the imported shot first; a save whose file dialog is cancelled
            // keeps the project.
            var progetto = p.Progetto;
            p.Risposta = System.Windows.Forms.DialogResult.Yes;
            p.NomeFile = null;
            p.Clic("New_Click");
            Assert.Same(progetto, p.Progetto);
            p.Risposta = System.Windows.Forms.DialogResult.No;

            p.Clic("c1CommandAdd_Click");
            Assert.Equal(1, p.Campo<int>("_indexSel"));
            Importa(p, 50);
            Assert.Equal(2, p.Progetto.fle.Count);
            Assert.Equal(50, p.Progetto.pick[1].PosizioneSorgente);
            Assert.Equal(24, p.Progetto.fle[1].Tracce.Count);

            // Trace order: rows 1 and 2 both name position 2, so position 1 keeps each shot's own
            // trace, here the one it had.
            var tracce = p.Progetto.fle.Select(s => s.Tracce).ToArray();
            p.Modale = f =>
            {
                var griglia = (C1.Win.C1FlexGrid.C1FlexGrid)f.GetType().GetField("c1FlexGrid1", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(f);
                griglia[1, 2] = "2";
                ((System.Windows.Forms.Button)f.GetType().GetField("button1", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(f)).PerformClick();
            };
            p.Clic("ribbonButtonPosizioneTracce_Click");
            Assert.Equal(tracce, p.Progetto.fle.Select(s => s.Tracce));
            p.Clic("c1CommandRemove_Click");
            Assert.Single(p.Progetto.fle);

            // Polarity of the trace of the selected grid row.
            double campione = p.Progetto.fle[0].Tracce[2].Samples[200];
            p.Campo<C1.Win.C1FlexGrid.C1FlexGrid>("c1FlexGrid1").Rows[3].Selected = true;
            p.Clic("c1CommandInvertiPolaritaTraccia_Click");
            Assert.Equal(-campione, p.Progetto.fle[0].Tracce[2].Samples[200]);

            // Filter: the filtered traces differ from the acquired ones and are shown.
            p.Clic("c1CommandFiltro_Click");
            Assert.NotEqual(p.Progetto.fle[0].Tracce[5].Samples, p.Progetto.fleFiltrate[0].Tracce[5].Samples);
            Assert.Equal(1, p.Campo<C1.Win.C1List.C1Combo>("c1ComboVisTracce").SelectedIndex);
            Assert.Empty(p.Errori);
        }
    }

    [Fact]
    public void Autopick_PicksTheFirstArrivalOfEveryTrace()
    {
        using (Programma p = new Programma())
        {
            Importa(p, 0);
            p.Campo<C1.Win.C1Ribbon.RibbonTextBox>("ribbonTextBoxLarghezzaFinestraPick").Text = "2";
            p.Clic("ribbonButtonPickingAutomatico_Click");
            ClassPick pick = p.Progetto.pick[0];
            Assert.Equal(24, pick.List.Count);
            foreach (Node n in pick.List)
                Assert.InRange(n.Time, Programma.PrimoArrivo(n.X) - 0.0006, Programma.PrimoArrivo(n.X) + 0.0006);
            p.Clic("ribbonButtonAnnulla_Click");
            Assert.Empty(p.Progetto.pick[0].List);
            p.Clic("ribbonButtonRipristina_Click");
            Assert.Equal(24, p.Progetto.pick[0].List.Count);
            Assert.Empty(p.Errori);
        }
    }

    [Fact]
    public void Picks_StayOnTheirOwnTracesWhenAGeophoneHasNoPickOrTheTracesAreReordered()
    {
        using (Programma p = new Programma())
        {
            Importa(p, 0);
            // A dead first trace gets no pick.
            System.Array.Clear(p.Progetto.fle[0].Tracce[0].Samples, 0, p.Progetto.fle[0].Tracce[0].Samples.Length);
            p.Campo<C1.Win.C1Ribbon.RibbonTextBox>("ribbonTextBoxLarghezzaFinestraPick").Text = "2";
            p.Clic("ribbonButtonPickingAutomatico_Click");
            ClassPick pick = p.Progetto.pick[0];
            Assert.Equal(23, pick.List.Count);
            // Each pick lies at the geophone of its trace, with that geophone's first arrival.
            System.Action suiPropriGeofoni = () => Assert.All(p.Progetto.pick[0].List, n =>
            {
                Assert.Equal(p.Progetto.PosizioniXGeofoni[n.trkId - 1], n.X);
                Assert.InRange(n.Time, Programma.PrimoArrivo(n.X) - 0.0006, Programma.PrimoArrivo(n.X) + 0.0006);
            });
            p.Campo<C1.Win.C1Command.C1DockingTab>("c1DockingTabtracceDromocrone").SelectedIndex = 1;
            suiPropriGeofoni();
            Assert.Equal(23, p.Campo<C1.Win.C1Chart.C1Chart>("c1ChartDromocrone").ChartGroups.Group1.ChartData.SeriesList[0].Length);
            // The geophone positions window confirmed as it stands.
            p.Modale = f => f.AcceptButton.PerformClick();
            p.Clic("ribbonButtonPosizioneGeofoni_Click");
            suiPropriGeofoni();
            // The first twelve traces reversed, each with its geophone and its pick.
            p.Chiama("AssegnaOrdineTracce", new[] { 12, 11, 10, 9, 8, 7, 6, 5, 4, 3, 2, 1, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24 });
            Assert.Equal(24, p.Progetto.PosizioniXGeofoni[0]);
            suiPropriGeofoni();

            // The trace order dialog swaps traces 2 and 20: their picks go with them.
            float t2 = pick.getTime(2), t20 = pick.getTime(20);
            p.Modale = f =>
            {
                var griglia = (C1.Win.C1FlexGrid.C1FlexGrid)f.GetType().GetField("c1FlexGrid1", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(f);
                griglia[2, 2] = "20";
                griglia[20, 2] = "2";
                ((System.Windows.Forms.Button)f.GetType().GetField("button1", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(f)).PerformClick();
            };
            p.Clic("ribbonButtonPosizioneTracce_Click");
            Assert.Equal(t20, p.Progetto.pick[0].getTime(2));
            Assert.Equal(t2, p.Progetto.pick[0].getTime(20));
            Assert.Equal(p.Progetto.PosizioniXGeofoni[1], p.Progetto.pick[0].List.Single(n => n.trkId == 2).X);
            Assert.Empty(p.Errori);
        }
    }
}
