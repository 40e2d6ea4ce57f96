using LibreriaMagazzino.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// The packaging levy values (196): the contribution being edited (ContributoConai, built
    /// once in LibreriaMagazzino) marks its value field as missing while the value is zero, and
    /// its key until the save builds it. The save itself reaches the screen's lists and the
    /// database, which don't run here.
    /// </summary>
    public class ConaiTests
    {
        [Fact]
        public void Contributo_zero_o_senza_chiave_non_valido()
        {
            var contributo = new ContributoConai { TipoMateriale = "PL" };
            Assert.Equal("Campo obbligatorio", contributo["Contributo"]);
            Assert.Equal("Campo obbligatorio", contributo["Codice"]);
            Assert.False(contributo.IsValid);

            contributo.Contributo = 0.15m;
            Assert.Null(contributo["Contributo"]);
            Assert.False(contributo.IsValid);

            contributo.Codice = "PL        01/01/2023";
            Assert.Null(contributo["Codice"]);
            Assert.True(contributo.IsValid);
        }
    }
}
