using Foglio = StampaMalattie.Model.StampaMalattie;

namespace Paghe.Tests;

/// <summary>The sickness sheet of 062_StampaMalattie: its average daily pay, divisors and totals.</summary>
public class StampaMalattieTests
{
    [Fact]
    public void Impiegato_RetribuzioneMediaDaLordoERateo()
    {
        // 20 days with sixth days on: divisor 24, so 2400 / 24 = 100.00, plus 212.50 / 25 = 8.50.
        var f = new Foglio { swSesteGiornate = true, Lavorate = 16, FesteGodute = 1, FerieGodute = 2, Permessi = 1, LordaImpiegati = 2400m, RateoMensileLordoImpiegati = 212.50m, DivisoreRateoImpiegati = 25 };
        Assert.Equal(20, f.TotaleGiornate);
        Assert.Equal(4.00m, f.SesteGiornate);
        Assert.Equal(24m, f.DivisoreQuotaImpiegati);
        Assert.Equal(100.00m, f.DivisoImpiegati);
        Assert.Equal(108.50m, f.RetribuzioneMediaImpiegati);
    }

    [Fact]
    public void Divisori_ImpostatoPrevaleSenzaSesteIGiorniNonContano()
    {
        var operaio = new Foglio { Lavorate = 26, LordaOperai = 1560m, DivisoreRateoOperai = 25, RateoMensileLordoOperai = 250m };
        // Without sixth days the days themselves divide: 1560 / 26 = 60.00.
        Assert.Equal(0m, operaio.SesteGiornate);
        Assert.Equal(60.00m, operaio.DivisoOperai);
        Assert.Equal(70.00m, operaio.RetribuzioneMediaOperai);
        operaio.swSesteGiornate = true;
        Assert.Equal(5.20m, operaio.SesteGiornate);
        Assert.Equal(31.20m, operaio.TotaleGenerale);
        // A divisor that is set wins over the days.
        operaio.DivisoreQuotaOperai = 26;
        Assert.Equal(60.00m, operaio.DivisoOperai);
    }

    [Fact]
    public void SenzaLordoORateo_NessunaRetribuzioneMedia()
    {
        var f = new Foglio { Lavorate = 20, RateoMensileLordoImpiegati = 100m, DivisoreRateoImpiegati = 25, LordaOperai = 1000m, DivisoreQuotaOperai = 20 };
        Assert.Null(f.DivisoreQuotaImpiegati);
        Assert.Null(f.DivisoImpiegati);
        Assert.Null(f.RetribuzioneMediaImpiegati);
        // The workers' gross without its accrual gives a daily share but no average.
        Assert.Equal(50.00m, f.DivisoOperai);
        Assert.Null(f.RetribuzioneMediaOperai);
    }

    [Fact]
    public void Totali_SommanoLeSeiFasceConIVuotiAZero()
    {
        var f = new Foglio { Indennizate1 = 3, NonIndennizate1 = 1, Indennizate3 = 10, Indennizate6 = 2, NonIndennizate5 = 2, Importo1 = 150.25m, Importo3 = 600m, Importo6 = 30.75m };
        Assert.Equal(15, f.TotaleIndennizate);
        Assert.Equal(3, f.TotaleNonIndennizate);
        Assert.Equal(781.00m, f.TotaleImporti);
    }
}
