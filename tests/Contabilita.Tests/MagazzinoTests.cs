using System.Globalization;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// Document and code numbers typed as text: VarieMagazzino.EstraiNumero takes the number out.
    /// </summary>
    public class NumerazioneDocumentiTests
    {
        [Fact]
        public void NumeroPuro()
        {
            Assert.Equal(125d, VarieMagazzino.EstraiNumero("125"));
        }

        [Theory]
        // Starting with a digit only the leading run counts.
        [InlineData("12a3", 12d)]
        [InlineData(" 45/B ", 45d)]
        // Starting with a letter every digit is joined.
        [InlineData("FT1-2", 12d)]
        public void PrefissiESuffissi(string testo, double atteso)
        {
            Assert.Equal(atteso, VarieMagazzino.EstraiNumero(testo));
        }

        [Theory]
        [InlineData(null)]
        [InlineData("   ")]
        [InlineData("ABC")]
        public void SenzaCifreEZero(string testo)
        {
            Assert.Equal(0d, VarieMagazzino.EstraiNumero(testo));
        }
    }

    /// <summary>
    /// Selling price from the last cost and the minimum margin (Prezzi.RicavoMinimo).
    /// </summary>
    public class RicavoMinimoTests
    {
        private static Dgmagazzino Dgm() => new Dgmagazzino { CifreDecimaliPrezzo = 2 };

        [Fact]
        public void MargineSulPrezzoDiVendita()
        {
            // A 20% margin on the selling price is a 25% markup on cost.
            Assert.Equal(125m, Prezzi.RicavoMinimo(20m, 100m, Dgm()));
        }

        [Fact]
        public void DaCentoInSuERicarica()
        {
            // 100 or more is taken as the markup itself (no division by zero at 100).
            Assert.Equal(200m, Prezzi.RicavoMinimo(100m, 100m, Dgm()));
            Assert.Equal(250m, Prezzi.RicavoMinimo(150m, 100m, Dgm()));
        }

        [Fact]
        public void ArrotondaAlleCifreDelPrezzo()
        {
            // 10000 / 70 - 100 = 42.857...%: 10 * 0.42857 = 4.29 on two decimals.
            Assert.Equal(14.29m, Prezzi.RicavoMinimo(30m, 10m, Dgm()));
        }
    }

    /// <summary>
    /// The last cost shown in letters (VarieMagazzino.CalcoloCostoLettere).
    /// </summary>
    public class CostoInLettereTests
    {
        [Fact]
        public void OgniCifraDiventaLaSuaLettera()
        {
            CultureInfo.CurrentCulture = CultureInfo.InvariantCulture;
            var dgm = new Dgmagazzino { CifreDecimaliPrezzo = 2, CodificaCostoUltimo = "ABCDEFGHIJ" };
            // Rounded to the price decimals first: 12.3456 becomes 12.35.
            Assert.Equal("BC.DF", VarieMagazzino.CalcoloCostoLettere(dgm, 12.3456m));
        }

        [Fact]
        public void SenzaChiaveIlNumero()
        {
            CultureInfo.CurrentCulture = CultureInfo.InvariantCulture;
            var dgm = new Dgmagazzino { CifreDecimaliPrezzo = 2 };
            Assert.Equal("12.50", VarieMagazzino.CalcoloCostoLettere(dgm, 12.5m));
        }
    }

    /// <summary>
    /// The article search by words (VarieMagazzino.RicercaParola).
    /// </summary>
    public class RicercaParolaTests
    {
        [Fact]
        public void TutteLeParoleInQualsiasiOrdine()
        {
            Assert.True(VarieMagazzino.RicercaParola("Vite autofilettante zincata", "zincata VITE"));
            Assert.False(VarieMagazzino.RicercaParola("Vite autofilettante zincata", "vite ottone"));
        }

        [Fact]
        public void UnaLetteraSolaSiUnisceAllaParolaPrima()
        {
            // "VITE M 8" looks for "VITE M" and "8", not for a bare "M".
            Assert.True(VarieMagazzino.RicercaParola("VITE M 8X20", "VITE M 8"));
            Assert.False(VarieMagazzino.RicercaParola("VITE TESTA M8", "VITE M 8"));
        }
    }
}
