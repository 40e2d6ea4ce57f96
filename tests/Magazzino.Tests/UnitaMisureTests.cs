using Unita = UnitaMisure.Model.UnitaMisure;

namespace Magazzino.Tests
{
    /// <summary>
    /// The check that keeps a unit of measure from being saved (AggiornaCommand) without its code,
    /// description, type and number of measures.
    /// </summary>
    public class UnitaMisureTests
    {
        [Fact]
        public void CampiObbligatori()
        {
            var unita = new Unita { Codice = "MQ", Descrizione = "Metri quadri", TipoMisura = "PERSONAL" };
            // A new unit has no number of measures yet: 0 counts as empty.
            Assert.Equal("Campo obbligatorio", unita["NumeroMisure"]);
            Assert.False(unita.IsValid);
            // Another column gets no message, but the whole item stays invalid.
            Assert.Null(unita["Codice"]);
            Assert.False(unita.IsValid);

            unita.NumeroMisure = 2;
            Assert.Null(unita["NumeroMisure"]);
            Assert.True(unita.IsValid);

            unita.TipoMisura = null;
            Assert.Equal("Campo obbligatorio", unita["TipoMisura"]);
            Assert.False(unita.IsValid);
        }
    }
}
