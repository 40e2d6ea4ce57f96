extern alias DepositoParte;

using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using DepositoParte::Deposito.VVModel;
using Luogo = DepositoParte::Deposito.Model.Deposito;

namespace Magazzino.Tests
{
    /// <summary>
    /// The storage locations (069): the save button waits for a code and a description, delete
    /// waits for a saved location, and a new location whose code the list already holds is
    /// refused before it reaches the database. The constructor reads the database, so the model
    /// is made without it.
    /// </summary>
    public class DepositoTests
    {
        private static bool Abilita(DepositoVVM model, string nome)
        {
            return (bool)typeof(DepositoVVM).GetMethod(nome, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        [Fact]
        public void Aggiorna_con_codice_e_descrizione_cancella_solo_se_salvato()
        {
            var model = (DepositoVVM)RuntimeHelpers.GetUninitializedObject(typeof(DepositoVVM));
            model.ItemCorrente = new Luogo { Codice = "MAG1" };
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Descrizione"]);
            Assert.Null(model.ItemCorrente["Codice"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            Assert.False(Abilita(model, "AbilitaCancellaCommand"));

            model.ItemCorrente.Descrizione = "Magazzino centrale";
            Assert.Null(model.ItemCorrente["Descrizione"]);
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente.Id = 7;
            Assert.True(Abilita(model, "AbilitaCancellaCommand"));
        }

        [Fact]
        public void Aggiorna_rifiuta_un_nuovo_deposito_con_codice_presente()
        {
            var model = (DepositoVVM)RuntimeHelpers.GetUninitializedObject(typeof(DepositoVVM));
            typeof(DepositoVVM).GetProperty("ListaDeposito").SetValue(model, new ObservableCollection<Luogo>
            {
                new Luogo { Id = 1, Codice = "MAG1", Descrizione = "Magazzino centrale" },
            });
            model.ItemCorrente = new Luogo { Codice = "MAG1", Descrizione = "Altro" };
            model.NuovoItem = true;

            model.Aggiorna();

            Assert.Equal(0, model.ItemCorrente.Id);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Attenzione! Codice già presente.", System.Windows.MessageBox.Shown);
        }
    }
}
