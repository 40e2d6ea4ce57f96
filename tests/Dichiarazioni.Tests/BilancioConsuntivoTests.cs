using BilancioConsuntivo.Model;

namespace Dichiarazioni.Tests
{
    /// <summary>
    /// The final balance (052_BilancioConsuntivo): the balance of an entry, which the summary shares
    /// out by thousandths, the entry's required fields, and the summary row's total and amount due.
    /// </summary>
    public class BilancioConsuntivoTests
    {
        [Fact]
        public void VoceConsuntivo_SaldoDareMenoAvereECampiObbligatori()
        {
            var voce = new CondominiConsuntivo { Dare = 1200.00m, Avere = 800.00m };
            Assert.Equal(400.00m, voce.Saldo);
            voce.Dare = null;
            Assert.Equal(-800.00m, voce.Saldo);
            voce.Avere = null;
            Assert.Null(voce.Saldo);

            Assert.Equal("Campo obbligatorio", voce["IdTabella"]);
            Assert.False(voce.IsValid);
            voce.IdCondominio = 3;
            voce.Anno = 2024;
            voce.IdTabella = 7;
            Assert.Null(voce["IdScala"]);
            Assert.True(voce.IsValid);
        }

        [Fact]
        public void Riepilogo_TotaleDelleQuoteESaldoDaVersare()
        {
            var riga = new Riepilogo { QuotaTabella1 = 120.50m, QuotaTabella2 = 80.00m, QuotaTabella6 = 4.50m, SpesePersonali = 15.00m };
            Assert.Equal(220.00m, riga.Totale);
            Assert.Equal(220.00m, riga.Saldo);
            riga.BolletteEmesse = 200.00m;
            Assert.Equal(20.00m, riga.Saldo);

            Assert.Null(new Riepilogo().Totale);
        }
    }
}
