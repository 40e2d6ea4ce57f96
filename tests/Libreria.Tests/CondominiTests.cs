/*
 * Checks Condomini.DescrizioneQuota, which appends the installment period and year to a fee
 * description. The format follows the installment type: three months for T, two for B, a semester
 * for S, the year alone for A, and a numbered installment for R. An unknown type, or a missing or
 * zero installment, leaves the description unchanged.
 */
namespace Libreria.Tests
{
    public class CondominiTests
    {
        [Fact]
        public void DescrizioneQuota_AggiungeIlPeriodoDellaRata()
        {
            // Installment 2 of type T covers April to June.
            Assert.Equal("Quota ordinaria APR./MAG./GIU. 2024", Condomini.DescrizioneQuota("Quota ordinaria", "T", 2, 2024));
        }

        [Theory]
        [InlineData("B", 6, "Quota NOV./DIC. 2024")]
        [InlineData("S", 1, "Quota 1o SEMESTRE 2024")]
        [InlineData("A", 1, "Quota 2024")]
        [InlineData("R", 3, "Quota - 3a RATA 2024")]
        public void DescrizioneQuota_UnaFormaPerOgniTipoDiRata(string tiporata, int rata, string attesa)
        {
            Assert.Equal(attesa, Condomini.DescrizioneQuota("Quota", tiporata, rata, 2024));
        }

        [Theory]
        [InlineData("T", null)]
        [InlineData("T", 0)]
        [InlineData("", 2)]
        [InlineData("X", 2)]
        public void DescrizioneQuota_SenzaRataOTipoNotoLaDescrizioneResta(string tiporata, int? rata)
        {
            Assert.Equal("Quota", Condomini.DescrizioneQuota("Quota", tiporata, rata, 2024));
        }
    }
}
