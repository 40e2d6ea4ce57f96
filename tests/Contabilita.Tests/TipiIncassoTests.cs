using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using TipiIncasso.Model;
using TipiIncasso.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The save gate of the collection types (TipiIncassoVVM.AbilitaAggiornaCommand, behind
    /// Aggiorna): the description is mandatory, as the binding's validation finds it, and only one
    /// type may be the cash one. The constructor reads the database, so the model is made without it.
    /// </summary>
    public class TipiIncassoTests
    {
        [Fact]
        public void AggiornaVuoleLaDescrizioneEUnSoloTipoContanti()
        {
            var model = (TipiIncassoVVM)RuntimeHelpers.GetUninitializedObject(typeof(TipiIncassoVVM));
            var contanti = new Tipiincassi { Id = 1, Descrizione = "CONTANTI", swContanti = true };
            typeof(TipiIncassoVVM).GetProperty("ListaTipiIncasso").SetValue(model, new ObservableCollection<Tipiincassi>
            {
                contanti,
                new Tipiincassi { Id = 2, Descrizione = "BONIFICO" }
            });
            MethodInfo abilita = typeof(TipiIncassoVVM).GetMethod("AbilitaAggiornaCommand", BindingFlags.NonPublic | BindingFlags.Instance);

            model.ItemCorrente = new Tipiincassi();
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Descrizione"]);
            Assert.Null(model.ItemCorrente["TipoCBI"]);
            Assert.False((bool)abilita.Invoke(model, null));

            model.ItemCorrente.Descrizione = "ASSEGNO";
            model.ItemCorrente.swContanti = true;
            Assert.Null(model.ItemCorrente["Descrizione"]);
            Assert.False((bool)abilita.Invoke(model, null));

            model.ItemCorrente.swContanti = false;
            Assert.True((bool)abilita.Invoke(model, null));

            model.ItemCorrente = contanti;
            Assert.Null(contanti["Descrizione"]);
            Assert.True((bool)abilita.Invoke(model, null));
        }
    }
}
