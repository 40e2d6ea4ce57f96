/*
 * Tests the computed properties of the construction fund's claim form: the hour totals for each
 * month and type, the paid days and the amount to pay. Each test sets a few inputs on a new form
 * and reads the results.
 */
using Modulo = StampaMalattieEdili.Model.StampaMalattieEdili;

namespace Paghe.Tests;

/// <summary>The construction fund's claim form of 329_StampaMalattieEdili: its hour totals, paid days and amount.</summary>
public class StampaMalattieEdiliTests
{
    [Fact]
    public void OreDelTrimestre_TotaliPerMeseEPerTipo()
    {
        var m = new Modulo { OreLavorate1 = 120, OreEventi1 = 8, OrePermessiFerie1 = 16, OreLavorate2 = 160, OreCig2 = 8, OreLavorate3 = 40, OreEventi3 = 24 };
        // 120 worked + 8 events + 16 leave = 144.
        Assert.Equal(144, m.OreTotali1);
        // 160 worked + 8 CIG = 168.
        Assert.Equal(168, m.OreTotali2);
        // 40 worked + 24 events = 64.
        Assert.Equal(64, m.OreTotali3);
        Assert.Equal(320, m.OreLavorateTot);
        Assert.Equal(32, m.OreEventiTot);
        Assert.Equal(16, m.OrePermessiFerieTot);
        Assert.Equal(8, m.OreCigTot);
        // 144 + 168 + 64 = 376.
        Assert.Equal(376, m.OreTotaliTot);
    }

    [Fact]
    public void GiorniIndennizzati_MaiSottoZero()
    {
        // 20 - 3 = 17.
        Assert.Equal(17, new Modulo { GiorniComplessivi = 20, GiorniDaDetrarre = 3 }.Indennizate);
        Assert.Equal(20, new Modulo { GiorniComplessivi = 20 }.Indennizate);
        // 3 - 5 would be -2, so the result is held at zero.
        Assert.Equal(0, new Modulo { GiorniComplessivi = 3, GiorniDaDetrarre = 5 }.Indennizate);
    }

    [Fact]
    public void ImportoDaPagare_SommaLeCinqueFasce()
    {
        // 100.50 + 200. Setting Giorni3 alone adds no amount.
        Assert.Equal(300.50m, new Modulo { Importo1 = 100.50m, Importo2 = 200m, Giorni3 = 4 }.ImportoDaPagare);
        // Amounts left unset count as zero.
        Assert.Equal(0m, new Modulo().ImportoDaPagare);
    }
}
