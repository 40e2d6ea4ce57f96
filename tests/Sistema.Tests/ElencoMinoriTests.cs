/*
 * Checks the list of minors' date helpers: age in completed years on a given day, the age band,
 * whether a guest falls under a print type on a date, and how many nights of a stay lie within a
 * period.
 */
using System;
using ElencoMinori.DataAccess;

namespace Sistema.Tests
{
    public class ElencoMinoriTests
    {
        [Fact]
        public void EtaContaGliAnniCompiutiAlGiorno()
        {
            var nascita = new DateTime(2014, 3, 15);
            Assert.Equal(11, ElencoMinoriProvider.Eta(nascita, new DateTime(2026, 3, 14)));
            Assert.Equal(12, ElencoMinoriProvider.Eta(nascita, new DateTime(2026, 3, 15)));
            // A birthday on 29 February is not yet reached on 28 February, so 2024 gives 3, not 4.
            Assert.Equal(3, ElencoMinoriProvider.Eta(new DateTime(2020, 2, 29), new DateTime(2024, 2, 28)));
        }

        [Fact]
        public void FasciaDividePerInfantiBambiniRagazzi()
        {
            Assert.Equal(1, ElencoMinoriProvider.Fascia(2));
            Assert.Equal(2, ElencoMinoriProvider.Fascia(3));
            Assert.Equal(2, ElencoMinoriProvider.Fascia(11));
            // At the values checked, 2 is band 1, 3 and 11 are band 2, and 12 is band 3.
            Assert.Equal(3, ElencoMinoriProvider.Fascia(12));
        }

        [Fact]
        public void CompresoSegueIlTipoDiStampa()
        {
            DateTime arrivo = new DateTime(2025, 7, 10), partenza = new DateTime(2025, 7, 14);
            // With the flag set, PC includes the guest even on 1 July, outside the 10 to 14 July
            // stay. Without the flag, the arrival day does not match.
            Assert.True(ElencoMinoriProvider.Compreso("PC", true, arrivo, partenza, new DateTime(2025, 7, 1)));
            Assert.False(ElencoMinoriProvider.Compreso("PC", false, arrivo, partenza, arrivo));
            // PR matches on the departure day and PI on the arrival day, and neither matches on
            // the other day.
            Assert.True(ElencoMinoriProvider.Compreso("PR", false, arrivo, partenza, partenza));
            Assert.False(ElencoMinoriProvider.Compreso("PR", false, arrivo, partenza, arrivo));
            Assert.True(ElencoMinoriProvider.Compreso("PI", false, arrivo, partenza, arrivo));
            Assert.False(ElencoMinoriProvider.Compreso("PI", false, arrivo, partenza, partenza));
        }

        [Fact]
        public void NottiContaSoloQuelleNelPeriodo()
        {
            DateTime arrivo = new DateTime(2025, 12, 28), partenza = new DateTime(2026, 1, 3);
            // Nights are counted by the date they start: 28 to 31 December give 4, and 1 and 2
            // January give 2. A period that starts on the departure day gives 0.
            Assert.Equal(4, ElencoMinoriProvider.Notti(arrivo, partenza, new DateTime(2025, 1, 1), new DateTime(2025, 12, 31)));
            Assert.Equal(2, ElencoMinoriProvider.Notti(arrivo, partenza, new DateTime(2026, 1, 1), new DateTime(2026, 12, 31)));
            Assert.Equal(0, ElencoMinoriProvider.Notti(arrivo, partenza, new DateTime(2026, 1, 3), new DateTime(2026, 1, 31)));
        }
    }
}
