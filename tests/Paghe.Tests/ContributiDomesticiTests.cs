using ContributiDomestici.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// The domestic workers' contribution table (142): the totals of each hourly band that the
    /// page shows for the year, with and without the family-allowance share and the fixed-term
    /// surcharge.
    /// </summary>
    public class ContributiDomesticiTests
    {
        [Fact]
        public void Totali_SumTheSharesOfTheBand()
        {
            var c = new ContributiDomestici.Model.ContributiDomestici
            {
                QuotaAzienda1 = 1.20m, QuotaDipendente1 = 0.30m, QuotaCuaf1 = 0.05m, QuotaTD1 = 0.10m,
                QuotaAzienda2 = 2m
            };

            Assert.Equal(1.55m, c.TotaleCuaf1);
            Assert.Equal(1.50m, c.TotaleNoCuaf1);
            Assert.Equal(1.65m, c.TotaleCuaf1TD);
            Assert.Equal(1.60m, c.TotaleNoCuaf1TD);
            Assert.Equal(2m, c.TotaleCuaf2);
        }

        [Fact]
        public void Totali_Band24TakesTheFourthSurchargeAndNoSurchargeCountsZero()
        {
            var c = new ContributiDomestici.Model.ContributiDomestici
            {
                QuotaAzienda24 = 1m, QuotaDipendente24 = 0.25m, QuotaCuaf24 = 0.02m,
                QuotaTD3 = 0.5m, QuotaTD4 = null
            };

            Assert.Equal(1.27m, c.TotaleCuaf24TD);
            Assert.Equal(1.25m, c.TotaleNoCuaf24TD);
            c.QuotaTD4 = 0.07m;
            Assert.Equal(1.34m, c.TotaleCuaf24TD);
            Assert.Equal(0.5m, c.TotaleNoCuaf3TD);
        }
    }
}
