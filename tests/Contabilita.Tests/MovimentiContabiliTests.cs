using LibreriaContabilita;

namespace Contabilita.Tests
{
    /// <summary>
    /// The accruals and deferrals (ratei e risconti) split a cost over the months between the two
    /// dates of a journal line: MovimentiContabili.calcolamesi counts them.
    /// </summary>
    public class RateiRiscontiMesiTests
    {
        [Fact]
        public void UnAnnoInteroSonoDodiciMesi()
        {
            Assert.Equal(12, MovimentiContabili.calcolamesi(new DateTime(2024, 1, 1), new DateTime(2025, 1, 1)));
        }

        [Theory]
        // A day short of three months still counts as three (2.97 rounds up).
        [InlineData(2024, 1, 15, 2024, 4, 14, 3)]
        // One day beyond two months starts a third month.
        [InlineData(2024, 1, 1, 2024, 3, 2, 3)]
        // Across the year end.
        [InlineData(2024, 11, 1, 2025, 2, 1, 3)]
        public void UnaFrazioneDiMeseContaComeMeseIntero(int a1, int m1, int g1, int a2, int m2, int g2, int attesi)
        {
            Assert.Equal(attesi, MovimentiContabili.calcolamesi(new DateTime(a1, m1, g1), new DateTime(a2, m2, g2)));
        }

        [Fact]
        public void StessaDataNessunMese()
        {
            Assert.Equal(0, MovimentiContabili.calcolamesi(new DateTime(2024, 5, 10), new DateTime(2024, 5, 10)));
        }
    }

    /// <summary>
    /// The account type shown beside a journal line.
    /// </summary>
    public class TipoContoTests
    {
        [Theory]
        [InlineData("C", "Cliente")]
        [InlineData("F", "Fornitore")]
        [InlineData("S", "Socio")]
        public void ClientiFornitoriSoci(string tipo, string attesa)
        {
            Assert.Equal(attesa, MovimentiContabili.DescrizioneTipoConto(tipo));
        }

        [Theory]
        [InlineData("G")]
        [InlineData(null)]
        public void OgniAltroTipoESottoconto(string tipo)
        {
            Assert.Equal("Sottoconto", MovimentiContabili.DescrizioneTipoConto(tipo));
        }
    }
}
