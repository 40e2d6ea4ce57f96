using RiepilogoCentri.DataAccess;

namespace Contabilita.Tests
{
    /// <summary>
    /// The cost-centre summary (RiepilogoCentriVVM.StampaDati): the provider reads the month's
    /// payslips from the database and sums them by cost centre (Riepiloga), which is reached here
    /// with the payslips as the query returns them; the rows' totals are the model's own.
    /// </summary>
    public class RiepilogoCentriTests
    {
        private static List<CedolinoCentro> Cedolini() => new()
        {
            new CedolinoCentro
            {
                IdCentroCosto = 1, CodiceCentro = "01", DescrizioneCentro = "Sala", IdRapportoLavoro = 10,
                OreLavorate = 160, OreStraordinario = 4, Lordo = 2000, Imponibile = 2000, ContributiInps = 600, EntiBilaterali = 10,
                ContributiFondi = 20, ContributiEnti = 5, QuotaAccantonamento = 140, TassoInail = 30,
                RetribuzioneMensile = 1800, RetribuzioneGiornaliera = 70, RetribuzioneOraria = 10, NumeroMensilita = 14,
                TipoMaturazioneFerie = "G", TipoMaturazionePermessi = "H", CoefficienteMensilita = 1, CoefficienteFerie = 2.17m,
                CoefficientePermessi = 6, MensilitaPagate = 1, FerieMese = 1, PermessiMese = 8,
            },
            new CedolinoCentro { IdCentroCosto = 1, CodiceCentro = "01", DescrizioneCentro = "Sala", IdRapportoLavoro = 11, Lordo = 1000, Imponibile = 1000, ContributiInps = 300, TassoInail = 30, NumeroMensilita = 13 },
            new CedolinoCentro { IdRapportoLavoro = 12, Lordo = 500, Imponibile = 0, RetribuzioneMensile = 1200, CoefficienteMensilita = 1 },
        };

        [Fact]
        public void RiepilogoPerCentroDiCosto()
        {
            var righe = RiepilogoCentriProvider.Riepiloga(Cedolini(), 5, false, false);

            Assert.Equal(new[] { 0, 1 }, righe.Select(r => r.IdReparto));
            var sala = righe[1];
            Assert.Equal(("01", "Sala", 5, 2), (sala.CodiceReparto, sala.Reparto, sala.Mese, sala.NumeroDipendenti));
            Assert.Equal((3000m, 900m, 90m, 160m, 4m), (sala.Lordo, sala.ContributiInps, sala.ContributiInail, sala.OreLavorate, sala.OreStraordinario));
            Assert.Equal(4165m, sala.TotaleParziale);
            Assert.Null(sala.Rateo13ma);
            Assert.Null(sala.RateiPagati);
        }

        [Fact]
        public void RateiMaturatiConContributiETfr()
        {
            var righe = RiepilogoCentriProvider.Riepiloga(Cedolini(), 5, true, false);

            var sala = righe[1];
            // The 14th accrues only on the 14-payment contract; holidays in days, leave in hours.
            Assert.Equal((150m, 150m, 151.90m, 60m), (sala.Rateo13ma, sala.Rateo14ma, sala.RateoFerie, sala.RateoPermessi));
            // 511.90 of accruals: INPS at 600/2000, INAIL at 30 per thousand, TFR at 1/13.5.
            Assert.Equal((153.57m, 15.36m, 37.92m), (sala.ContributiInpsRatei, sala.ContributiInailRatei, sala.QuotaAccantonamentoRatei));
            Assert.Equal(4883.75m, sala.Totale);
            // No social-security base and no INAIL position: the accrual bears no contributions.
            var senzacentro = righe[0];
            Assert.Equal((100m, 0m, 0m, null), (senzacentro.Rateo13ma, senzacentro.ContributiInpsRatei, senzacentro.ContributiInailRatei, senzacentro.Rateo14ma));
        }

        [Fact]
        public void RateiGodutiEPagati()
        {
            var sala = RiepilogoCentriProvider.Riepiloga(Cedolini(), 5, true, true)[1];

            Assert.Equal((150m, 150m, 300m), (sala.RateiPagatiMa, sala.RateiPagatiFp, sala.RateiPagati));
            Assert.Equal((90m, 9m, 22.22m), (sala.ContributiInpsRateiPagati, sala.ContributiInailRateiPagati, sala.QuotaAccantonamentoRateiPagati));
            Assert.Equal((1m, 70m, 21m, 2.10m), (sala.FerieGodute, sala.ValoreFerieGodute, sala.ContributiInpsFerieGodute, sala.ContributiInailFerieGodute));
            Assert.Equal((8m, 80m, 24m, 2.40m), (sala.PermessiGoduti, sala.ValorePermessiGoduti, sala.ContributiInpsPermessiGoduti, sala.ContributiInailPermessiGoduti));
        }
    }
}
