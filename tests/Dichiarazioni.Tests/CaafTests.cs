namespace Dichiarazioni.Tests
{
    /// <summary>
    /// The centre's check, on which the management page's Aggiorna command rests: a centre with no
    /// registry record can't be saved.
    /// </summary>
    public class CaafTests
    {
        [Fact]
        public void ControlloAnagraficaObbligatoria()
        {
            var caaf = new Caaf.Model.Caaf();

            Assert.Equal("Campo obbligatorio", caaf["IdAnagrafica"]);
            Assert.False(caaf.IsValid);
            Assert.Null(caaf["NumeroAlbo"]);
            Assert.False(caaf.IsValid);

            caaf.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            Assert.Null(caaf["IdAnagrafica"]);
            Assert.True(caaf.IsValid);
        }
    }
}
