/*
 * Checks the static helpers of the nationality statistics provider. RaggruppaPresenze sums
 * presences per nation key and per month from stay records, taking descriptions from the function
 * it is given. NazioneOProvincia turns a birthplace code into the grouping key, either a nation or
 * a province.
 */
using StatisticheNazionalita.DataAccess;

namespace Hotel.Tests;

public class StatisticheNazionalitaTests
{
    [Fact]
    public void PresenzeSommatePerNazioneEMese()
    {
        // The Z112 stays count 2 on 31 January, giving month 1 = 2. They count 2 on 1 February and
        // 3 on 6 February, giving month 2 = 5 and a total of 7.
        var s = new List<StatisticheNazionalitaProvider.Soggiorno>
        {
            new(1, 0, 0, "Z112", new() { (new DateTime(2024, 1, 31), 2), (new DateTime(2024, 2, 1), 2) }),
            new(2, 0, 0, "Z000", new() { (new DateTime(2024, 2, 5), 5) }),
            new(3, 0, 0, "Z112", new() { (new DateTime(2024, 2, 6), 3) }),
        };
        var r = StatisticheNazionalitaProvider.RaggruppaPresenze(s, "P", c => c == "Z000" ? "ITALIA" : "GERMANIA");
        Assert.Equal(new[] { "Z112", "Z000" }, r.Select(x => x.CodiceNazione));
        Assert.Equal(2, r[0].Valore01);
        Assert.Equal(5, r[0].Valore02);
        Assert.Equal(7, r[0].ValoreTotale);
        // With type "A" the description still comes from the lookup function.
        var a = StatisticheNazionalitaProvider.RaggruppaPresenze(s, "A", c => c == "Z000" ? "ITALIA" : "GERMANIA");
        Assert.Equal("GERMANIA", a[0].DescrizioneNazione);
    }

    [Fact]
    public void ChiaveNazioneOProvincia()
    {
        // In these cases a lower-case nation code comes back upper-case, and a non-Z code or null
        // maps to Z000. With the province flag set, a nation code yields null and other codes go
        // through the supplied function.
        Assert.Equal("Z112", StatisticheNazionalitaProvider.NazioneOProvincia("z112", false));
        Assert.Equal("Z000", StatisticheNazionalitaProvider.NazioneOProvincia("H501", false));
        Assert.Equal("Z000", StatisticheNazionalitaProvider.NazioneOProvincia(null, false));
        Assert.Null(StatisticheNazionalitaProvider.NazioneOProvincia("Z112", true));
        Assert.Equal("RM", StatisticheNazionalitaProvider.NazioneOProvincia("H501", true, c => "RM"));
    }
}
