using PianoConti.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The chart's save (PianoContiVVM.AbilitaAggiornaCommand) is enabled by a valid node: a
    /// structure, ledger or account needs its code and description; a sub-account ("S") takes
    /// both from its card.
    /// </summary>
    public class PianoContiTests
    {
        [Fact]
        public void CodiceEDescrizioneObbligatoriTranneNelSottoconto()
        {
            var mastro = new Pianoconti { TipoLivello = "M", Descrizione = "Crediti" };
            Assert.Equal("Campo obbligatorio", mastro["Codice"]);
            Assert.Null(mastro["Descrizione"]);
            Assert.False(mastro.IsValid);

            mastro.Codice = 11;
            Assert.Null(mastro["Codice"]);
            Assert.True(mastro.IsValid);

            var sottoconto = new Pianoconti { TipoLivello = "S" };
            Assert.Null(sottoconto["Codice"]);
            Assert.Null(sottoconto["Descrizione"]);
            Assert.True(sottoconto.IsValid);
        }
    }
}
