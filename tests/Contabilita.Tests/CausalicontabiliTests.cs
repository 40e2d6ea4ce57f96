/*
 * The extern alias reaches the reasons' model through its aliased assembly reference, and Causale
 * names that type. One test reads each field's error through the indexer and checks IsValid. The
 * other copies a reason into Libreria.Model.causalicontabili with GestioneDB.CopiaProprieta and
 * back, and checks which fields survive.
 */
extern alias Causali;
using Libreria;
using Causale = Causali::Causalicontabili.Model.Causalicontabili;

namespace Contabilita.Tests
{
    /// <summary>
    /// The reason's save (CausalicontabiliVVM.AbilitaAggiornaCommand) is enabled only by a valid
    /// record, and the provider writes and reads the record by copying it into Libreria's entity.
    /// </summary>
    public class CausalicontabiliTests
    {
        [Fact]
        public void CodiceDescrizioneEModelloSonoObbligatori()
        {
            var causale = new Causale();
            // A new reason has no code and no model, so both are reported, while
            // DescrizioneAggiuntivaTipo reports nothing.
            Assert.Equal("Campo obbligatorio", causale["Codice"]);
            Assert.Equal("Campo obbligatorio", causale["IdModellicontabili"]);
            Assert.Null(causale["DescrizioneAggiuntivaTipo"]);
            Assert.False(causale.IsValid);

            causale.Codice = "VEN";
            causale.Descrizione = "Fattura di vendita";
            causale.IdModellicontabili = 3;
            Assert.Null(causale["Codice"]);
            Assert.True(causale.IsValid);

            // Clearing this field leaves Codice without an error but makes IsValid false, so
            // IsValid checks more fields than these three.
            causale.DescrizioneAggiuntivaRigoTipo = null;
            Assert.Null(causale["Codice"]);
            Assert.False(causale.IsValid);
        }

        [Fact]
        public void LaRigaScrittaTieneICampiDellaCausale()
        {
            var causale = new Causale
            {
                Id = 7, Codice = "ACQ", Descrizione = "Fattura di acquisto", IdModellicontabili = 2, SezionaleIVA = 1,
                SezionaleIVACEE = 4, CompetenzaIVA = "A", GestionePartite = "C", CausaleIncassoPagamento = "PAG",
                TipoDocumento = "TD01", swGestionePlafond = true, TipoModello = "FS"
            };
            // A two-way copy, reason to entity to reason, mirroring a save followed by a read.
            var riga = GestioneDB.CopiaProprieta(causale, new Libreria.Model.causalicontabili());
            var letta = GestioneDB.CopiaProprieta(riga, new Causale());

            Assert.Equal(("ACQ", "Fattura di acquisto", 2, 4), (letta.Codice, letta.Descrizione, letta.IdModellicontabili, letta.SezionaleIVACEE));
            Assert.Equal(("A", "C", "PAG", "TD01"), (letta.CompetenzaIVA, letta.GestionePartite, letta.CausaleIncassoPagamento, letta.TipoDocumento));
            Assert.True(letta.swGestionePlafond);
            // The read copy has "M" here although the source reason never set it.
            Assert.Equal("M", letta.DescrizioneAggiuntivaTipo);
            // TipoModello, set to "FS", is not carried through the round trip.
            Assert.Null(letta.TipoModello);
        }
    }
}
