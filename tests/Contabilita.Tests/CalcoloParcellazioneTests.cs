using System.Reflection;
using CalcoloParcellazione.DataAccess;

namespace Contabilita.Tests
{
    /// <summary>
    /// Professionals' fees (194): the period that a client's billing cadence closes in the month
    /// of the calculation, which decides whether the client gets a fee note and over which months
    /// its payslips and mandates are counted. The rest of the calculation reads and writes SQL
    /// Server in the same method.
    /// </summary>
    public class CalcoloParcellazioneTests
    {
        private static (bool, int, int) Periodo(string cadenza, int mese, int anno)
        {
            var argomenti = new object[] { cadenza, mese, anno, 0, 0 };
            var esito = (bool)typeof(CalcoloParcellazioneProvider).GetMethod("calcoloperiodo", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(new CalcoloParcellazioneProvider(), argomenti);
            return (esito, (int)argomenti[3], (int)argomenti[4]);
        }

        [Fact]
        public void OgniCadenzaChiudeIlSuoPeriodoNelMeseFinale()
        {
            Assert.Equal((true, 202403, 202403), Periodo("M", 3, 2024));
            Assert.Equal((true, 202405, 202406), Periodo("B", 6, 2024));
            Assert.Equal((true, 202407, 202409), Periodo("T", 9, 2024));
            Assert.Equal((true, 202407, 202412), Periodo("S", 12, 2024));
            Assert.Equal((true, 202401, 202412), Periodo("A", 12, 2024));
        }

        [Fact]
        public void UnMeseCheNonChiudeIlPeriodoOUnaCadenzaIgnotaNonDannoParcella()
        {
            Assert.False(Periodo("B", 5, 2024).Item1);
            Assert.False(Periodo("T", 8, 2024).Item1);
            Assert.False(Periodo("S", 3, 2024).Item1);
            Assert.False(Periodo("A", 11, 2024).Item1);
            Assert.Equal((false, 1, 12), Periodo("X", 12, 2024));
        }
    }
}
