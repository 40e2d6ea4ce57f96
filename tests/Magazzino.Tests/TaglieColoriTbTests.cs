using TaglieColoriTb.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// The checks of the size and colour table (043): an entry can be saved (AggiornaCommand)
    /// only while IsValid, and a grouping only once it names the linked entry.
    /// </summary>
    public class TaglieColoriTbTests
    {
        private static TaglieColoriTb.Model.TaglieColoriTb Voce() => new TaglieColoriTb.Model.TaglieColoriTb
        {
            Tipo = "C",
            Codice = "ROS",
            Descrizione = "Rosso"
        };

        [Fact]
        public void Voce_completa_valida()
        {
            var voce = Voce();

            Assert.Null(voce["Codice"]);
            Assert.True(voce.IsValid);
        }

        [Fact]
        public void Voce_senza_descrizione_non_valida_qualunque_colonna_si_chieda()
        {
            var voce = Voce();
            voce.Descrizione = "";

            Assert.Null(voce["Codice"]);
            Assert.False(voce.IsValid);
            Assert.Equal("Campo obbligatorio", voce["Descrizione"]);
        }

        [Fact]
        public void Raggruppamento_senza_voce_collegata_non_valido()
        {
            var raggruppamento = new TaglieColoriRaggruppamenti { IdTaglieColoriTb = 4 };

            Assert.Equal("Campo obbligatorio", raggruppamento["CodiceTaglieColoriTb"]);
            Assert.False(raggruppamento.IsValid);

            raggruppamento.CodiceTaglieColoriTb = 9;
            Assert.Null(raggruppamento["CodiceTaglieColoriTb"]);
            Assert.True(raggruppamento.IsValid);
        }
    }
}
