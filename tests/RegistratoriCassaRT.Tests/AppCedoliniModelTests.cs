/*
 * Checks that a Risposta turned into an error by an exception reports errors, sets Esito to "KO"
 * and keeps the inner exception's message, not the outer one.
 */
using AppCedoliniModel;

namespace RegistratoriCassaRT.Tests
{
    /// <summary>090: the answer of the pay-slip app.</summary>
    public class AppCedoliniModelTests
    {
        [Fact]
        public void ErroreDaEccezione_TieneIlMessaggioInterno()
        {
            Risposta risposta = new DatiCedolino();

            risposta.Errore(new InvalidOperationException("esterno", new TimeoutException("interno")));

            Assert.True(risposta.HasErrors());
            Assert.Equal("KO", risposta.Esito);
            Assert.Equal("interno", risposta.Errori);
        }
    }
}
