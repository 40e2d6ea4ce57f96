using Richiesta = RichiestaInterventi.Model.Assistenza;

namespace Sistema.Tests
{
    /// <summary>
    /// The assistance requests (298_RichiestaInterventi): the mandatory fields of a new request
    /// (its contact and its description). The view model's send (InvioRichiesta) opens its own
    /// windows, which the test runtime can't load, so it is not reached here.
    /// </summary>
    public class RichiestaInterventiTests
    {
        [Fact]
        public void CampiObbligatori()
        {
            var r = new Richiesta { NomeContatto = "", Descrizione = "Stampa bloccata" };
            Assert.Equal("Campo obbligatorio", r["NomeContatto"]);
            Assert.Null(r["Descrizione"]);
            Assert.False(r.IsValid);

            r = new Richiesta { NomeContatto = "Mario" };
            Assert.Null(r["NomeContatto"]);
            Assert.Equal("Campo obbligatorio", r["Descrizione"]);
            r.Descrizione = "Stampa bloccata";
            Assert.Null(r["Descrizione"]);
            Assert.True(r.IsValid);
        }
    }
}
