/*
 * Tests the calendar helpers of Varie: EMENS week numbers and the slice of a week that falls in a
 * month, Easter and public holidays with an optional patron day, daily hours from a weekly
 * schedule, and the incentive code check. Every case is pinned to real dates, so the weekday
 * reasoning can be checked by hand.
 */
namespace LibreriaPaghe.Tests
{
    /// <summary>The calendar and contract rules of LibreriaPaghe.Varie that the payroll parts call.</summary>
    public class VarieTests
    {
        /// <summary>
        /// Weeks start on Sunday: in 2021, Saturday 2 January is still week 1, Sunday 3 January
        /// opens week 2, and Sunday 10 January opens week 3.
        /// </summary>
        [Theory]
        // 1 January 2021 is a Friday: the partial week counts as week 1.
        [InlineData(2021, 1, 1, 1)]
        [InlineData(2021, 1, 9, 2)]
        [InlineData(2021, 1, 10, 3)]
        // 1 January 2023 is a Sunday: no partial week.
        [InlineData(2023, 1, 8, 2)]
        public void SettimanaEmens_SettimaneDaDomenica(int anno, int mese, int giorno, int settimana)
        {
            Assert.Equal(settimana, Varie.SettimanaEmens(new DateTime(anno, mese, giorno)));
        }

        /// <summary>
        /// Week 1 of 2021 starts on Sunday 27 December 2020, so week 10 starts 63 days later, on 28
        /// February; the out dates are then clipped to the month asked for.
        /// </summary>
        [Fact]
        public void PeriodoDaSettimanaEmens_SettimanaACavalloDelMese_TagliataAlMese()
        {
            // Week 10 of 2021 runs from Sunday 28 February to Saturday 6 March.
            Varie.PeriodoDaSettimanaEmens(2021, 3, 10, out DateTime inizio, out DateTime fine);
            Assert.Equal(new DateTime(2021, 3, 1), inizio);
            Assert.Equal(new DateTime(2021, 3, 6), fine);

            // Asked for February, only the Sunday of that week falls inside the month, so start
            // and end are the same day.
            Varie.PeriodoDaSettimanaEmens(2021, 2, 10, out inizio, out fine);
            Assert.Equal(new DateTime(2021, 2, 28), inizio);
            Assert.Equal(new DateTime(2021, 2, 28), fine);
        }

        /// <summary>
        /// In these two years the plain Gauss computation gives 26 April 1981 and 25 April 1954, a
        /// week late.
        /// </summary>
        [Theory]
        [InlineData(2024, 3, 31)]
        [InlineData(2025, 4, 20)]
        // The two exceptions of the formula.
        [InlineData(1981, 4, 19)]
        [InlineData(1954, 4, 18)]
        public void GiornoPasqua(int anno, int mese, int giorno)
        {
            Assert.Equal(new DateTime(anno, mese, giorno), Varie.GiornoPasqua(anno));
        }

        /// <summary>
        /// Easter 2024 is 31 March, so Easter Monday is 1 April, while Christmas Eve is an ordinary
        /// day.
        /// </summary>
        [Theory]
        [InlineData(2024, 12, 25, true)]
        [InlineData(2024, 4, 1, true)]   // Easter Monday
        [InlineData(2024, 12, 24, false)]
        public void GiornoFestivo(int anno, int mese, int giorno, bool festivo)
        {
            Assert.Equal(festivo, Varie.GiornoFestivo(new DateTime(anno, mese, giorno)));
        }

        [Fact]
        public void GiornoFestivo_Patrono_GiornoPerCentoPiuMese()
        {
            // The patron day is coded as day x 100 + month: 4 October is 4 x 100 + 10 = 410, while
            // 1004 (month first) does not match.
            Assert.True(Varie.GiornoFestivo(new DateTime(2024, 10, 4), 410));
            Assert.False(Varie.GiornoFestivo(new DateTime(2024, 10, 4), 1004));
        }

        /// <summary>
        /// A minimal employment record for OreGiornaliere, holding only the hour and schedule
        /// fields that these cases set.
        /// </summary>
        public class Rapporto
        {
            public int? GiornoRiposo { get; set; }
            public decimal? OrePartTime { get; set; }
            public decimal? OreSettimanali { get; set; }
            public decimal? OreSettimanaliContratto { get; set; }
            public string TipoOrarioSettimanale { get; set; }
        }

        /// <summary>
        /// Weekly hours are split over the schedule's working days: 40 / 5 = 8 on a Monday, 40 / 6
        /// = 6.67 (two decimals) on a Saturday in a six-day week, and 0 on a day outside the
        /// schedule.
        /// </summary>
        [Theory]
        // 2024-01-08 is a Monday, 2024-01-13 a Saturday, 2024-01-14 a Sunday.
        [InlineData("5", 8, 8.00)]
        [InlineData("5", 13, 0)]
        [InlineData("6", 13, 6.67)]
        // A null rest day is Sunday.
        [InlineData("6", 14, 0)]
        // Any other schedule gives no hours.
        [InlineData("X", 8, 0)]
        public void OreGiornaliere_SuQuarantaOre(string tipo, int giorno, decimal ore)
        {
            Rapporto rapporto = new Rapporto { OreSettimanali = 40, TipoOrarioSettimanale = tipo };
            Assert.Equal(ore, Varie.OreGiornaliere(rapporto, new DateTime(2024, 1, giorno)));
        }

        [Fact]
        public void OreGiornaliere_PartTimePrimaDelleOreSettimanali()
        {
            // Part-time hours take precedence over OreSettimanali: 20 / 5 = 4, not 8.
            Rapporto rapporto = new Rapporto { OrePartTime = 20, OreSettimanali = 40, TipoOrarioSettimanale = "5" };
            Assert.Equal(4m, Varie.OreGiornaliere(rapporto, new DateTime(2024, 1, 8)));
        }

        [Fact]
        public void OreGiornaliere_SenzaOre_OreDelContratto()
        {
            // Zero weekly hours fall back to the contract hours: 38 / 5 = 7.6.
            Rapporto rapporto = new Rapporto { OreSettimanali = 0, OreSettimanaliContratto = 38, TipoOrarioSettimanale = "5" };
            Assert.Equal(7.6m, Varie.OreGiornaliere(rapporto, new DateTime(2024, 1, 8)));
        }

        /// <summary>
        /// Only a listed code is included; an unknown code gives false, not an error.
        /// </summary>
        [Theory]
        [InlineData("GIOV", true)]
        [InlineData("XXXX", false)]
        public void IncentivoCompreso(string codice, bool compreso)
        {
            Assert.Equal(compreso, Varie.IncentivoCompreso(codice));
        }
    }
}
