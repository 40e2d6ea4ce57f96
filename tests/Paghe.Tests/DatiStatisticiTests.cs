/*
 * Builds employment relationships with monthly slips in memory and checks the row that
 * ValorizzaRatei returns for three modes. It then checks the private severance revaluation,
 * reached by reflection. The mode letter chooses the reading: accruals over a span of months, the
 * balances left after a month, or the hours used. The last flag prices the used hours at the final
 * month's pay. Contributions, the severance share and INAIL follow from the sum of the valued
 * accruals, as the traced totals show.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using DatiStatistici.DataAccess;
using DatiStatistici.Model;
using LibreriaPaghe;

namespace Paghe.Tests
{
    /// <summary>
    /// The statistics prints (311): the accrual valuation of one employment relationship (matured,
    /// still due, used) and the severance fund's revaluation with advances.
    /// </summary>
    public class DatiStatisticiTests
    {
        /// <summary>
        /// Every slip carries a 30 % contribution rate and a 10 per mille INAIL rate, and its INAIL
        /// base equals its monthly pay.
        /// </summary>
        private static CedolinoRatei Cedolino(int mese, decimal oraria, decimal mensile) =>
            new CedolinoRatei { Mese = mese, RetribuzioneOraria = oraria, RetribuzioneMensile = mensile, ImponibileInail = mensile, AliquotaContributi = 30m, TassoInail = 10m };

        [Fact]
        public void I_ratei_maturati_si_valorizzano_mese_per_mese_dal_mese_al_mese()
        {
            var rapporto = new RapportoRatei { IdRapportiLavoro = 7, RagionprineVane = "ROSSI MARIO", NumeroMensilita = 13 };
            // Months 1 and 4 lie outside the span of 2 to 3 asked for below. April's much higher
            // pay would show in the figures if it were counted.
            foreach (var (mese, oraria, mensile) in new[] { (1, 10m, 1800m), (2, 10m, 1800m), (3, 12m, 2160m), (4, 50m, 9000m) })
            {
                var c = Cedolino(mese, oraria, mensile);
                c.CoefficienteFerie = 14m;
                c.CoefficientePermessi = 6m;
                c.CoefficienteMensilita = 1m;
                c.AccantonamentoTfrAzienda = 100m;
                // March's advance is reported whole as the year's advances.
                c.AnticipiTfr = mese == 3 ? 500m : 0m;
                rapporto.Cedolini.Add(c);
            }

            // The base is 308 + 132 + 330 = 770, and the total adds 231, 57.04 and 7.7 to it,
            // giving 1065.74. The employer's severance share and the INAIL on pay stay out of the
            // total.
            var riga = DatiStatisticiProvider.ValorizzaRatei(rapporto, "V", 2, 3, false);

            Assert.Equal("ROSSI MARIO", riga.RagionprineVaneDipendente);
            Assert.Equal(308m, riga.RateoFerie);          // 14 h × 10 + 14 h × 12
            Assert.Equal(132m, riga.RateoPermessi);
            Assert.Equal(330m, riga.Ratei13ma);           // 1800 / 12 + 2160 / 12
            Assert.Equal(0m, riga.Ratei14ma);             // 13 monthly payments: no 14th month
            Assert.Equal(231m, riga.ContributiRatei);     // 30 % of 770
            Assert.Equal(57.04m, riga.AccantonamentoTFRRatei); // 770 / 13.5
            Assert.Equal(7.7m, riga.InailRatei);          // 10 per mille of 770
            // 100 per month for the two months.
            Assert.Equal(200m, riga.AccantonamentoTFRAzienda);
            // 10 per mille of the two months' INAIL base, 1800 + 2160 = 3960.
            Assert.Equal(39.6m, riga.Inail);
            Assert.Equal(500m, riga.AnticipiAnno);
            Assert.Equal(1065.74m, riga.Totale);
        }

        [Fact]
        public void I_ratei_residui_sono_i_saldi_dopo_il_mese_alla_paga_dell_ultimo_cedolino()
        {
            // swFerieGiorni makes holidays count in days, priced at the daily pay rather than the
            // hourly pay.
            var rapporto = new RapportoRatei { swFerieGiorni = true, NumeroMensilita = 14, MesiQuattordicesima = 6m };
            for (int mese = 1; mese <= 8; mese++)
            {
                // July's pay and balances are the only ones that differ, so the figures show which
                // slip is read. August lies after the month and stays out.
                var c = Cedolino(mese, 12m, mese == 7 ? 2400m : 2000m);
                c.CoefficienteMensilita = 1m;
                c.QuattordicesimaMese = mese == 6 ? 12m : 0m;
                c.RetribuzioneGiornaliera = 80m;
                c.FerieResidueMese = mese == 7 ? 5m : 30m;
                c.PermessiResiduiMese = mese == 7 ? 8m : 30m;
                rapporto.Cedolini.Add(c);
            }

            // The base is 400 + 96 + 1400 + 200 = 2096. Then 30 % gives 628.8, 2096 / 13.5 gives
            // 155.26 and 10 per mille gives 20.96, for a total of 2901.02.
            var riga = DatiStatisticiProvider.ValorizzaRatei(rapporto, "M", 1, 7, false);

            Assert.Equal(400m, riga.RateoFerie);      // 5 days at the daily pay
            Assert.Equal(96m, riga.RateoPermessi);    // 8 hours at the hourly pay
            Assert.Equal(1400m, riga.Ratei13ma);      // 7 units, a twelfth of 2400 each
            Assert.Equal(200m, riga.Ratei14ma);       // 6 brought over + 7 accrued - 12 paid in June
            Assert.Equal(628.8m, riga.ContributiRatei);
            Assert.Equal(155.26m, riga.AccantonamentoTFRRatei);
            Assert.Equal(20.96m, riga.InailRatei);
            Assert.Equal(2901.02m, riga.Totale);
        }

        [Fact]
        public void I_ratei_goduti_al_mese_si_valorizzano_alla_paga_del_mese_finale()
        {
            var rapporto = new RapportoRatei { NumeroMensilita = 13 };
            var gennaio = Cedolino(1, 10m, 1800m);
            gennaio.FerieMese = 8m;
            var febbraio = Cedolino(2, 12m, 2160m);
            febbraio.FerieMese = 16m;
            rapporto.Cedolini.Add(gennaio);
            rapporto.Cedolini.Add(febbraio);

            // Without the flag, each month's hours take that month's pay: 8 × 10 + 16 × 12 = 272.
            Assert.Equal(272m, DatiStatisticiProvider.ValorizzaRatei(rapporto, "G", 1, 2, false).RateoFerie);
            var riga = DatiStatisticiProvider.ValorizzaRatei(rapporto, "G", 1, 2, true);
            Assert.Equal(288m, riga.RateoFerie);      // 24 hours at February's 12
            Assert.Equal(86.4m, riga.ContributiRatei);
            // The total is only 288 + 86.4, because in this mode no severance share is valued.
            Assert.Equal(374.4m, riga.Totale);
            Assert.Null(riga.AccantonamentoTFRRatei);
        }

        [Fact]
        public void La_rivalutazione_con_anticipi_rivaluta_ogni_anticipo_al_suo_mese_fino_al_fondo()
        {
            // The object is made without its constructor and given only the coefficients. Each
            // coefficient's index is the month it applies to.
            var dativariabili = (DatiVariabili)RuntimeHelpers.GetUninitializedObject(typeof(DatiVariabili));
            dativariabili.CoefficientiRivalutazione = new[] { 1m, 1m, 1.004m, 1.005m, 1m, 1m, 1m, 1m, 1m, 1m, 1m, 1m, 1m };
            var rivaluta = typeof(DatiStatisticiProvider).GetMethod("CalcoloRivalutazione", BindingFlags.NonPublic | BindingFlags.Instance);
            // Calls the private method with a fund of 10000 and month 3.
            decimal? Rivalutazione(List<Anticipazioni> anticipi) =>
                (decimal?)rivaluta.Invoke(new DatiStatisticiProvider(), new object[] { dativariabili, (decimal?)10000m, anticipi, 3 });

            // With no advances, the whole fund takes March's rate: 10000 × 0.005 = 50.
            Assert.Equal(50m, Rivalutazione(new List<Anticipazioni>()));
            // January's coefficient of 1 counts as 1.00125; February's advance stops at what is left;
            // March's, in the month calculated, is not taken off.
            var anticipi = new List<Anticipazioni>
            {
                new Anticipazioni { Mese = 1, Importo = 2000m },
                new Anticipazioni { Mese = 2, Importo = 9000m },
                new Anticipazioni { Mese = 3, Importo = 100m },
            };
            // January's 2000 at 0.00125 gives 2.5. February's advance takes the 8000 left, at
            // 0.004, giving 32. Nothing is left for March, so the result is 2.5 + 32 = 34.5.
            Assert.Equal(34.5m, Rivalutazione(anticipi));
        }
    }
}
