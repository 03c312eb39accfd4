/*
 * Checks ClassPick without any window. It covers breaks placed, moved and removed by the nearest
 * pick, the layer marks a break gives on its own side of the source, the linear regression, and
 * the first-layer velocity.
 */
using System.Collections.Generic;
using System.Linq;
using EasyRefract;
using Xunit;

public class PickTests
{
    /// <summary>A shot at x = 10 with picks on geophones at 0..20 m, 2 m apart.</summary>
    static ClassPick Scoppio()
    {
        ClassPick p = new ClassPick { PosizioneSorgente = 10 };
        for (int i = 0; i <= 10; i++)
            p.Add(Programma.PrimoArrivo(System.Math.Abs(2 * i - 10)), i + 1, 2 * i);
        return p;
    }

    [Fact]
    public void Interruzioni_ABreakSitsOnThePickNearestTheClickAndSplitsOnlyItsSideOfTheSource()
    {
        ClassPick p = Scoppio();
        // 15.3 m is nearest to the pick at 16 m, index 8. Index 6 onward holds 12 to 20 m: the
        // picks before the break stay Str1, the break pick becomes Str12, and the picks after it
        // become Str2.
        p.AddInterruzione(15.3);
        Assert.True(p.findInterruzione(16));
        Assert.Equal(new[] { ENomeStrato.Str1, ENomeStrato.Str1, ENomeStrato.Str12, ENomeStrato.Str2, ENomeStrato.Str2 },
            p.List.Skip(6).Select(n => n.StratoID).ToArray());
        // The reverse branch, left of the source, keeps its first layer.
        Assert.All(p.List.Take(5), n => Assert.Equal(ENomeStrato.Str1, n.StratoID));
        double[] x, t;
        // Index 0 has three regression vertices because of the break, while index 1 is a single
        // line with two vertices.
        Assert.Equal(3, p.VerticiRegressione(0, out x, out t).Count);
        Assert.Equal(2, p.VerticiRegressione(1, out x, out t).Count);

        // The break jumps to the pick nearest 13.9 m, which is 14 m, and leaves 16 m.
        p.moveInterruzione(13.9);
        Assert.True(p.findInterruzione(14));
        Assert.False(p.findInterruzione(16));
        // A break is not moved across the source.
        p.moveInterruzione(4);
        Assert.True(p.findInterruzione(14));
        // 14.2 m is nearest to the break at 14 m, so that break is removed and every pick returns
        // to Str1.
        p.RemoveInterruzione(14.2);
        Assert.Equal(0, p.getNumInterruzioni());
        Assert.All(p.List, n => Assert.Equal(ENomeStrato.Str1, n.StratoID));
    }

    [Fact]
    public void Regressione_LineThroughThePicksAndTheStartingLayerOfTheShot()
    {
        double m1, m2;
        ClassPick.regression(new List<Node> { new Node(1, 0, 0), new Node(3, 0, 2), new Node(5, 0, 4) }, out m1, out m2);
        // The three nodes lie on one line, so both results come out as 1 to nine decimals; an
        // empty list gives 0 and 0.
        Assert.Equal(1, m1, 9);
        Assert.Equal(1, m2, 9);
        ClassPick.regression(new List<Node>(), out m1, out m2);
        Assert.Equal(0, m1);
        Assert.Equal(0, m2);

        ClassPick p = Scoppio();
        // The direct-wave picks give the model's 500 m/s.
        Assert.Equal(500, p.velocitaPrimoStrato(0), 0);
        // A shot starting on layer 2 has no first-layer line.
        p.StratoIniziale = 2;
        Assert.Equal(ENomeStrato.Str2, p.List[0].StratoID);
        Assert.Equal(0, p.velocitaPrimoStrato(0));
    }
}
