using ClientiFornitori.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The registry's save (ClientiFornitoriVVM.AbilitaAggiornaCommand) is enabled only by a valid
    /// record: Clifor asks for its code, and reports the error on the code's column alone.
    /// </summary>
    public class ClientiFornitoriTests
    {
        [Fact]
        public void IlCodiceEObbligatorio()
        {
            var clifor = new Clifor();
            Assert.Equal("Campo obbligatorio", clifor["Codice"]);
            Assert.Null(clifor["Iban"]);
            Assert.False(clifor.IsValid);

            clifor.Codice = 15;
            Assert.Null(clifor["Codice"]);
            Assert.True(clifor.IsValid);
        }
    }
}
