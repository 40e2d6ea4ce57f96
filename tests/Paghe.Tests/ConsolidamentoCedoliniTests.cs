using ConsolidamentoCedolini.DataAccess;
using ConsolidamentoCedolini.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// The consolidation of payslips (113): the numbering check of the studio's validation numbers
    /// and the workforce average of the six months before the month, which the Esegui job reports.
    /// </summary>
    public class ConsolidamentoCedoliniTests
    {
        private static readonly string A = Environment.NewLine;

        [Fact]
        public void VerificaNumerazione_ReportsRepeatsOnceAndEachGap()
        {
            string r = ConsolidamentoCedoliniProvider.ControlloNumerazione(new[] { 5, 3, 4, 4, 4, 7, 10 });

            Assert.Equal("Numero 4 ripetuto" + A + "Manca il numero 6" + A + "Mancano i numeri da 8 a 9" + A, r);
        }

        [Fact]
        public void VerificaNumerazione_ConsecutiveNumbersGiveNothing()
        {
            Assert.Equal(string.Empty, ConsolidamentoCedoliniProvider.ControlloNumerazione(new[] { 12, 10, 11 }));
        }

        private static CalcoloForza F(int anno, int mese, decimal forza) => new CalcoloForza { anno = anno, mese = mese, forza = forza, idente = 1 };

        [Fact]
        public void CalcolaForza_AveragesTheSixMonthsBeforeAcrossTheYear()
        {
            // March 2024: September 2023 to February 2024; August 2023 and March 2024 stay out.
            var forze = new[] { F(2023, 8, 100), F(2023, 9, 10), F(2023, 12, 11), F(2024, 2, 12), F(2024, 1, 11), F(2024, 3, 100) };

            // (10 + 11 + 12 + 11) / 4 = 11; a half is rounded up.
            Assert.Equal(11, ConsolidamentoCedoliniProvider.MediaForza(forze, 2024, 3));
            Assert.Equal(11, ConsolidamentoCedoliniProvider.MediaForza(new[] { F(2024, 1, 10), F(2024, 2, 11) }, 2024, 3));
        }

        [Fact]
        public void CalcolaForza_NoFilingInTheSemesterGivesNoValue()
        {
            Assert.Null(ConsolidamentoCedoliniProvider.MediaForza(new[] { F(2023, 8, 20), F(2024, 3, 20) }, 2024, 3));
        }
    }
}
