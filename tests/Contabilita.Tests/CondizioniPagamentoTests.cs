using Condizione = CondizioniPagamento.Model.CondizioniPagamento;

namespace Contabilita.Tests
{
    /// <summary>
    /// The payment term's save and check (CondizioniPagamentoVVM.AbilitaAggiornaCommand) are
    /// enabled only by a valid record: code, description, payment type and start of the due dates.
    /// </summary>
    public class CondizioniPagamentoTests
    {
        [Fact]
        public void CodiceDescrizioneTipoEPartenzaSonoObbligatori()
        {
            var condizione = new Condizione();
            Assert.Equal("Campo obbligatorio", condizione["Codice"]);
            Assert.Equal("Campo obbligatorio", condizione["Descrizione"]);
            // The new record's type and start are preset, so only the whole record is invalid.
            Assert.Null(condizione["InizioScadenza"]);
            Assert.False(condizione.IsValid);

            condizione.Codice = "RB3060";
            condizione.Descrizione = "Ricevuta bancaria 30-60 gg";
            Assert.Null(condizione["Codice"]);
            Assert.True(condizione.IsValid);

            condizione.IdTabTipoPagamento = 0;
            condizione.InizioScadenza = "";
            Assert.Equal("Campo obbligatorio", condizione["IdTabTipoPagamento"]);
            Assert.Equal("Campo obbligatorio", condizione["InizioScadenza"]);
            Assert.Null(condizione["Codice"]);
            Assert.False(condizione.IsValid);
        }
    }
}
