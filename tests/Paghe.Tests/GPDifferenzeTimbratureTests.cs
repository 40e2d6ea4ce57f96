/*
 * Runs the provider's private comparison on one day record against a fixed two-slot schedule, then
 * reads back the print row it fills and whether the day is chosen. The excess and shortfall
 * switches decide which direction of difference makes a day qualify.
 */
using System.Reflection;
using GPDifferenzeTimbrature.DataAccess;
using GPDifferenzeTimbrature.Model;
using Libreria.Model;

namespace Paghe.Tests
{
    /// <summary>Stamp differences (033): each slot against its schedule, and the direction filter.</summary>
    public class GPDifferenzeTimbratureTests
    {
        /// <summary>
        /// Shared 08:00–12:00, 14:00–18:00 schedule; each call attaches this same instance to the
        /// day under test.
        /// </summary>
        private static readonly gpcodiciorario Orario = new gpcodiciorario
        {
            OraIngresso1 = new TimeSpan(8, 0, 0), OraUscita1 = new TimeSpan(12, 0, 0),
            OraIngresso2 = new TimeSpan(14, 0, 0), OraUscita2 = new TimeSpan(18, 0, 0)
        };

        /// <summary>
        /// A fresh provider and row are made on each call, and the provider's yes or no is returned
        /// together with the row it filled.
        /// </summary>
        private static (bool, StampaGPDifferenzeTimbrature) Differenze(gpdatigiornalieri dg, bool eccesso, bool difetto)
        {
            var riga = new StampaGPDifferenzeTimbrature();
            dg.gpcodiciorario = Orario;
            bool sw = (bool)typeof(GPDifferenzeTimbratureProvider).GetMethod("Differenze", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(new GPDifferenzeTimbratureProvider(), new object[] { riga, dg, eccesso, difetto });
            return (sw, riga);
        }

        [Fact]
        public void Differenze_in_minuti_per_eccesso_e_per_difetto()
        {
            var dg = new gpdatigiornalieri
            {
                DataOdierna = new DateTime(2025, 3, 3),
                OraIngressoTimbratura1 = new TimeSpan(7, 50, 0),   // 10 early: excess
                OraUscitaTimbratura1 = new TimeSpan(11, 45, 0),    // 15 early: shortfall
                OraIngressoTimbratura2 = new TimeSpan(14, 5, 0),   // 5 late: shortfall
                OraUscitaTimbratura2 = new TimeSpan(18, 30, 0),    // 30 late: excess
            };
            var (sw, riga) = Differenze(dg, true, true);

            Assert.True(sw);
            Assert.Equal("08:00", riga.OraIngressoPrevisto1);
            Assert.Equal("07:50", riga.OraIngressoTimbratura1);
            Assert.Equal(10, riga.DifferenzeIngresso1);
            Assert.Equal(-15, riga.DifferenzeUscita1);
            Assert.Equal(-5, riga.DifferenzeIngresso2);
            Assert.Equal(30, riga.DifferenzeUscita2);
            // Positive differences sum to 10 + 30 = 40 minutes, negative ones to −15 − 5 = −20.
            Assert.Equal(40, riga.DifferenzaPositiva);
            Assert.Equal(-20, riga.DifferenzaNegativa);
        }

        [Fact]
        public void Giorno_scelto_solo_per_la_direzione_richiesta_e_slot_senza_timbratura_ignorato()
        {
            // Entry 08:10 is 10 minutes late, a shortfall; the exit is on time and the second slot
            // has no punches.
            var ritardo = new gpdatigiornalieri { OraIngressoTimbratura1 = new TimeSpan(8, 10, 0), OraUscitaTimbratura1 = new TimeSpan(12, 0, 0) };

            Assert.True(Differenze(ritardo, false, true).Item1);
            var (sw, riga) = Differenze(ritardo, true, false);
            // Asked only for excess, a day with nothing but a shortfall is not chosen.
            Assert.False(sw);
            Assert.Equal(0, riga.DifferenzeIngresso2);
            Assert.Equal(string.Empty, riga.OraIngressoTimbratura2);
        }
    }
}
