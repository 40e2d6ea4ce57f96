using Gruppo = GruppiMerceologici.Model.GruppiMerceologici;

namespace Magazzino.Tests
{
    /// <summary>
    /// The check that keeps a product group from being saved (AggiornaCommand) without its
    /// description.
    /// </summary>
    public class GruppiMerceologiciTests
    {
        [Fact]
        public void DescrizioneObbligatoria()
        {
            var gruppo = new Gruppo { Sigla = "BEV" };
            Assert.Equal("Campo obbligatorio", gruppo["Descrizione"]);
            Assert.False(gruppo.IsValid);
            // Any other column leaves the message to Descrizione but still marks the whole item.
            Assert.Null(gruppo["Sigla"]);
            Assert.False(gruppo.IsValid);

            gruppo.Descrizione = "Bevande";
            Assert.Null(gruppo["Descrizione"]);
            Assert.True(gruppo.IsValid);
        }
    }
}
