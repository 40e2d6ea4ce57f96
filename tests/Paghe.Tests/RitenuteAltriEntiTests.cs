using RitenuteAltriEnti.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// The withholdings of other bodies (120): the checks that enable saving a body and a
    /// contribution (AggiornaEnteCommand, AggiornaContributoCommand read IsValid).
    /// </summary>
    public class RitenuteAltriEntiTests
    {
        [Fact]
        public void Ente_IsValidOnlyWithCodeDescriptionTypeAndTaxableNumber()
        {
            var ente = new Ritenuteenti { Codice = "EBT", Descrizione = "ENTE BILATERALE", TipoRitenuta = "P" };
            Assert.Equal("Campo obbligatorio", ente["NumeroImponibile1"]);
            Assert.False(ente.IsValid);

            // Any column asked sets IsValid for the whole body.
            Assert.Null(ente["Codice"]);
            Assert.False(ente.IsValid);

            ente.NumeroImponibile1 = 1;
            Assert.Null(ente["Codice"]);
            Assert.True(ente.IsValid);
        }

        [Fact]
        public void Contributo_NeedsASavedBodyAndAStartDate()
        {
            var c = new Ritenutecontributi { IdEnte = 4 };
            Assert.Equal("Campo obbligatorio", c["Decorrenza"]);
            Assert.False(c.IsValid);

            c.Decorrenza = new DateTime(2024, 1, 1);
            Assert.Null(c["Decorrenza"]);
            Assert.True(c.IsValid);

            c.IdEnte = 0;
            Assert.Equal("Campo obbligatorio", c["IdEnte"]);
        }
    }
}
