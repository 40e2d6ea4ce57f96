/*
 * Checks how Ravvedimento.CalcolaRavvedimento splits the days from a due date to a payment date
 * among the interest rates in force. It returns one entry per rate, with its start date, rate and
 * day count, and throws when the due date falls before the first known rate.
 */
namespace Libreria.Tests
{
    public class RavvedimentoTests
    {
        [Fact]
        public void CalcolaRavvedimento_DivideIGiorniTraITassiInVigore()
        {
            // 1 July to 1 January is 31+31+30+31+30+31 = 184 days at 5; then January's 31 plus
            // February's 29 in leap 2024 give 60 days at 2.5.
            var tassi = Ravvedimento.CalcolaRavvedimento(1000M, new DateTime(2023, 7, 1), new DateTime(2024, 3, 1));

            Assert.Equal(2, tassi.Count);
            Assert.Equal(new DateTime(2023, 7, 1), tassi[0].Decorrenza);
            Assert.Equal(5M, tassi[0].Tasso);
            Assert.Equal(184, tassi[0].Giorni);
            Assert.Equal(new DateTime(2024, 1, 1), tassi[1].Decorrenza);
            Assert.Equal(2.5M, tassi[1].Tasso);
            Assert.Equal(60, tassi[1].Giorni);
        }

        [Fact]
        public void CalcolaRavvedimento_ScadenzaNelGiornoDiUnNuovoTasso()
        {
            // The end date is not counted: all of 2024 is 366 days, then 1 to 31 January 2025 is
            // 30.
            var tassi = Ravvedimento.CalcolaRavvedimento(1000M, new DateTime(2024, 1, 1), new DateTime(2025, 1, 31));

            Assert.Equal(new[] { 2.5M, 2M }, tassi.Select(t => t.Tasso));
            Assert.Equal(new[] { 366, 30 }, tassi.Select(t => t.Giorni));
        }

        [Fact]
        public void CalcolaRavvedimento_StessoPeriodoUnSoloTasso()
        {
            // 10 February to 12 March 2025 is 18 + 12 = 30 days, all under one rate.
            var tassi = Ravvedimento.CalcolaRavvedimento(1000M, new DateTime(2025, 2, 10), new DateTime(2025, 3, 12));

            var tasso = Assert.Single(tassi);
            Assert.Equal(2M, tasso.Tasso);
            Assert.Equal(30, tasso.Giorni);
        }

        [Fact]
        public void CalcolaRavvedimento_ScadenzaPrimaDelPrimoTassoNonHaTasso()
        {
            Assert.Throws<InvalidOperationException>(() => Ravvedimento.CalcolaRavvedimento(1000M, new DateTime(2000, 6, 1), new DateTime(2001, 6, 1)));
        }
    }
}
