using Libreria.Model;
using QuoteEnti.DataAccess;

namespace Paghe.Tests
{
    /// <summary>
    /// The bilateral funds' shares (303): an employee's month owes the percentages of the fund's
    /// base plus the fixed amounts, the part-time ones within the fund's part-time hours.
    /// </summary>
    public class QuoteEntiTests
    {
        [Fact]
        public void La_quota_del_mese_somma_le_percentuali_sulla_base_e_gli_importi_fissi()
        {
            var ente = new entibilaterali
            {
                BaseImponibile = 3, PercentualeAzienda = 0.5m, PercentualeDipendente = 0.25m,
                ImportoAzienda = 5m, ImportoDipendente = 1m, ImportoAziendaPartTime = 2.5m, ImportoDipendentePartTime = 0.5m, OrePartTime = 20,
            };
            decimal imponibile = QuoteEntiProvider.ImponibileEnte(ente.BaseImponibile, 1900m, 1800m, 69.23m, 26m);
            Assert.Equal(1799.98m, imponibile);                                    // 69.23 a day for 26 days
            Assert.Equal(1800m, QuoteEntiProvider.ImponibileEnte(2, 1900m, 1800m, 69.23m, 26m));
            Assert.Equal(1900m, QuoteEntiProvider.ImponibileEnte(1, 1900m, 1800m, 69.23m, 26m));
            Assert.Equal(0m, QuoteEntiProvider.ImponibileEnte(null, 1900m, 1800m, 69.23m, 26m));

            Assert.Equal(19.5m, QuoteEntiProvider.ContributoEnte(ente, imponibile, 0m));   // 13.50 + 5 + 1
            Assert.Equal(16.5m, QuoteEntiProvider.ContributoEnte(ente, imponibile, 20m));  // part-time: 13.50 + 2.50 + 0.50
            Assert.Equal(19.5m, QuoteEntiProvider.ContributoEnte(ente, imponibile, 30m));  // beyond the part-time hours
        }
    }
}
