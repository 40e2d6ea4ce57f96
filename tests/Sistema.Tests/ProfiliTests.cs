using System.Reflection;
using System.Runtime.CompilerServices;
using Profili.VVModel;
using Profilo = Profili.Model.Profili;

namespace Sistema.Tests
{
    /// <summary>
    /// The profiles (241_Profili): the check that keeps a profile with no description from being
    /// saved, and the rule that keeps a profile in use or not yet saved from being deleted. The
    /// view model's constructor reads the profiles from the database, so it is made without it.
    /// </summary>
    public class ProfiliTests
    {
        [Fact]
        public void DescrizioneObbligatoria()
        {
            var profilo = new Profilo { Descrizione = "" };
            Assert.Equal("Campo obbligatorio", profilo["Descrizione"]);
            Assert.False(profilo.IsValid);

            profilo.Descrizione = "Magazzino";
            Assert.Null(profilo["Descrizione"]);
            Assert.True(profilo.IsValid);
        }

        [Fact]
        public void CancellazioneSoloDiProfiliSalvatiENonInUso()
        {
            var model = (ProfiliVVM)RuntimeHelpers.GetUninitializedObject(typeof(ProfiliVVM));
            var abilita = typeof(ProfiliVVM).GetMethod("AbilitaCancellaCommand", BindingFlags.NonPublic | BindingFlags.Instance);

            model.ProfiloCorrente = new Profilo { Id = 4, Descrizione = "Magazzino" };
            Assert.True((bool)abilita.Invoke(model, null));

            model.ProfiloCorrente.Utenti = true;
            Assert.False((bool)abilita.Invoke(model, null));

            model.ProfiloCorrente = new Profilo { Id = 0, Descrizione = "Nuovo" };
            Assert.False((bool)abilita.Invoke(model, null));
        }
    }
}
