using ContattiCommerciali.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// Commercial contacts (109): the description check that gates saving a negotiation and one of
    /// its contacts, and the error the view shows beside the field.
    /// </summary>
    public class ContattiCommercialiTests
    {
        [Fact]
        public void TrattativaEContattoSiSalvanoSoloConLaDescrizione()
        {
            var trattativa = new ContattiCommerciali.Model.ContattiCommerciali { Descrizione = "" };
            Assert.False(trattativa.IsValid);
            Assert.Equal("La descrizione deve essere presente", trattativa["Descrizione"]);
            Assert.Null(trattativa["Segnalatore"]);
            trattativa.Descrizione = "Offerta gestionale";
            Assert.True(trattativa.IsValid);
            Assert.Null(trattativa["Descrizione"]);

            var contatto = new Contatti();
            Assert.False(contatto.IsValid);
            Assert.Equal("La descrizione deve essere presente", contatto["Descrizione"]);
            contatto.Descrizione = "Telefonata di presentazione";
            Assert.True(contatto.IsValid);
            Assert.Null(contatto["Descrizione"]);
        }
    }
}
