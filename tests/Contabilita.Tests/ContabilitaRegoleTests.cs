using System.Collections.ObjectModel;
using System.Reflection;
using LibreriaContabilita;
using LibreriaContabilita.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The balances (MovimentiContabili.CalcoloSaldi, one account or every account) read the
    /// journal lines from the database and move each account's balance by the line through
    /// AggiornaSaldi, with the update sign and the kind of the reason's model. That rule runs
    /// here; it is private, so it is reached by name.
    /// </summary>
    public class SaldiContabiliTests
    {
        private static readonly MethodInfo aggiornaSaldi =
            typeof(MovimentiContabili).GetMethod("AggiornaSaldi", BindingFlags.NonPublic | BindingFlags.Static);

        private static void Muovi(SaldiContabili saldo, string aggiornamentopco, string tipomodello, decimal? dare, decimal? avere)
        {
            aggiornaSaldi.Invoke(null, new object[] { saldo, aggiornamentopco, tipomodello, dare, avere });
        }

        [Fact]
        public void LeRigheSiSommanoNelSaldo()
        {
            var saldo = new SaldiContabili();
            Muovi(saldo, "+", "BA", 500m, null);
            Muovi(saldo, "+", "FA", 100m, null);
            Muovi(saldo, "+", "IN", null, 30m);

            Assert.Equal(500m, saldo.Apertura);
            Assert.Equal(100m, saldo.Dare);
            Assert.Equal(30m, saldo.Avere);
            Assert.Equal(570m, saldo.Saldo);
        }

        [Theory]
        // The opening model puts debit less credit into the opening balance.
        [InlineData("+", "BA", 70, 0, 0)]
        // A "-" model takes the amounts back.
        [InlineData("-", "BA", -70, 0, 0)]
        [InlineData("-", "FA", 0, -100, -30)]
        public void SegnoETipoDelModello(string aggiornamentopco, string tipomodello, double apertura, double dare, double avere)
        {
            var saldo = new SaldiContabili();
            Muovi(saldo, aggiornamentopco, tipomodello, 100m, 30m);

            Assert.Equal((decimal)apertura, saldo.Apertura);
            Assert.Equal((decimal)dare, saldo.Dare);
            Assert.Equal((decimal)avere, saldo.Avere);
        }

        [Theory]
        // The closing entries (balance sheet and profit and loss) never move a balance...
        [InlineData("+", "BC")]
        [InlineData("+", "PP")]
        // ...nor does a model with no update sign or an unknown one.
        [InlineData(null, "FA")]
        [InlineData("X", "FA")]
        public void RigheCheNonMuovonoIlSaldo(string aggiornamentopco, string tipomodello)
        {
            var saldo = new SaldiContabili();
            Muovi(saldo, aggiornamentopco, tipomodello, 100m, 30m);

            Assert.Equal(0m, saldo.Apertura);
            Assert.Equal(0m, saldo.Dare);
            Assert.Equal(0m, saldo.Avere);
        }
    }

    /// <summary>
    /// The withholding-tax certificate of a professional (Certificazioni screen): every amount
    /// entered recomputes the gross, the withholding, the fund contributions, the taxable amount,
    /// the total and the net to pay. With no VAT code no VAT is computed, and no VAT code is read.
    /// </summary>
    public class CertificazioniTests
    {
        [Fact]
        public void OnorarioConRitenutaECassa()
        {
            var certificazione = new Certificazioni();
            certificazione.Onorario = 1000m;
            certificazione.PercentualeRitenutaAcconto = 20m;
            certificazione.PercentualeContributoCassa = 4m;

            Assert.Equal(1000m, certificazione.CorrispettivoLordo);
            Assert.Equal(1000m, certificazione.ImponibileRitenuta);
            Assert.Equal(200m, certificazione.RitenutaAcconto);
            Assert.Equal(40m, certificazione.ContributoCassa);
            Assert.Equal(1040m, certificazione.Imponibile);
            Assert.Equal(1040m, certificazione.Totale);
            Assert.Equal(840m, certificazione.NettoPagare);
        }

        [Fact]
        public void RitenutaSoloSullaQuotaImponibile()
        {
            var certificazione = new Certificazioni();
            certificazione.Onorario = 900m;
            certificazione.AltreSpese = 100m;
            certificazione.BaseImponibile = 50m;
            certificazione.PercentualeRitenutaAcconto = 20m;

            Assert.Equal(1000m, certificazione.CorrispettivoLordo);
            Assert.Equal(500m, certificazione.ImponibileRitenuta);
            Assert.Equal(100m, certificazione.RitenutaAcconto);
            Assert.Equal(900m, certificazione.NettoPagare);
        }

        [Fact]
        public void SecondaCassaSullaBaseDellaPrimaNonSulContributo()
        {
            var certificazione = new Certificazioni();
            certificazione.Onorario = 1000m;
            certificazione.BaseImponibileCassa = 800m;
            certificazione.PercentualeContributoCassa = 4m;
            certificazione.PercentualeContributoCassa02 = 2m;

            Assert.Equal(800m, certificazione.ImportoContributoCassa);
            Assert.Equal(32m, certificazione.ContributoCassa);
            Assert.Equal(800m, certificazione.ImportoContributoCassa02);
            Assert.Equal(16m, certificazione.ContributoCassa02);
            Assert.Equal(1048m, certificazione.Imponibile);
        }

        [Fact]
        public void SenzaPrimaCassaNessunaSecondaCassa()
        {
            var certificazione = new Certificazioni();
            certificazione.Onorario = 1000m;
            certificazione.PercentualeContributoCassa02 = 2m;

            Assert.Equal(0m, certificazione.ContributoCassa02);
            Assert.Equal(1000m, certificazione.Totale);
        }

        [Fact]
        public void SpeseAnticipateSoloNelTotaleEContributiTolteDalNetto()
        {
            var certificazione = new Certificazioni();
            certificazione.Onorario = 1000m;
            certificazione.NonSoggettoRitenuta = 50m;
            certificazione.RegimeConvenzionale = 20m;
            certificazione.SpeseAnticipate = 30m;
            certificazione.PercentualeRitenutaAcconto = 20m;
            certificazione.ContributoENPAMMensile = 10m;
            certificazione.Enasarco = 5m;

            // Not subject to withholding and conventional amounts are taxable...
            Assert.Equal(1070m, certificazione.Imponibile);
            // ...advance expenses only reach the total.
            Assert.Equal(1100m, certificazione.Totale);
            Assert.Equal(200m, certificazione.RitenutaAcconto);
            Assert.Equal(885m, certificazione.NettoPagare);
        }

        [Fact]
        public void CampiObbligatoriMancanti()
        {
            var certificazione = new Certificazioni();
            certificazione.IdAzienda = 1;
            certificazione.Esercizio = 2024;
            certificazione.TipoSoggetto = "F";
            certificazione.IdClifor = 3;
            certificazione.DataDocumento = new DateTime(2024, 5, 2);
            certificazione.NumeroDocumento = "12";
            certificazione.Tributo = "1040";

            Assert.Equal("Campo obbligatorio", certificazione["Causale"]);
            Assert.False(certificazione.IsValid);

            certificazione.Causale = "A";
            Assert.Null(certificazione["Causale"]);
            Assert.True(certificazione.IsValid);
        }
    }

    /// <summary>
    /// The accruals and deferrals of a journal line (CalcoloRateiRisconti) write their amount
    /// through ScriviRateoRisconto: the share of one day or month times the days or months of the
    /// year, rounded to cents; without swaggiorna nothing is saved.
    /// </summary>
    public class ScriviRateoRiscontoTests
    {
        private static PrimaNotaRateirisconti Riga()
        {
            var riga = new PrimaNotaRateirisconti();
            riga.Id = 7;
            riga.ListaRateiRisconti = new ObservableCollection<Rateirisconti>();
            return riga;
        }

        [Fact]
        public void QuotaPerGiorniArrotondata()
        {
            var riga = Riga();
            // 1000 over 365 days is 2.739726 a day; 92 days give 252.05.
            MovimentiContabili.ScriviRateoRisconto(riga, 2024, 2.739726m, 92, "RISA", false);

            var calcolo = Assert.Single(riga.ListaRateiRisconti);
            Assert.Equal(7, calcolo.IdPrimaNotaConti);
            Assert.Equal(2024, calcolo.EsercizioCalcolo);
            Assert.Equal("RISA", calcolo.TipoRateoRisconto);
            Assert.Equal(252.05m, calcolo.ImportoCalcolo);
        }

        [Fact]
        public void IlRicalcoloRiscriveLaRigaGiaSalvata()
        {
            var riga = Riga();
            // A line read back with its stored result (Id set) and recalculated.
            riga.ListaRateiRisconti.Add(new Rateirisconti { Id = 5, IdPrimaNotaConti = 7, EsercizioCalcolo = 2023, TipoRateoRisconto = "RATA", ImportoCalcolo = 1000m });
            MovimentiContabili.ScriviRateoRisconto(riga, 2024, 10m, 3, "RATP", false);

            var calcolo = Assert.Single(riga.ListaRateiRisconti);
            Assert.Equal(5, calcolo.Id);
            Assert.Equal(2024, calcolo.EsercizioCalcolo);
            Assert.Equal("RATP", calcolo.TipoRateoRisconto);
            Assert.Equal(30m, calcolo.ImportoCalcolo);
        }
    }
}
