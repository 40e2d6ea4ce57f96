using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using EntiBilaterali.VVModel;
using Ente = EntiBilaterali.Model.EntiBilaterali;

namespace Paghe.Tests
{
    /// <summary>
    /// The bilateral bodies (320): what keeps a body from being saved. The view model's constructor
    /// reads the database, so it is made without it and without a provider.
    /// </summary>
    public class EntiBilateraliTests
    {
        private static EntiBilateraliVVM Modello(params Ente[] enti)
        {
            var model = (EntiBilateraliVVM)RuntimeHelpers.GetUninitializedObject(typeof(EntiBilateraliVVM));
            typeof(EntiBilateraliVVM).GetProperty(nameof(EntiBilateraliVVM.ListaEntiBilaterali)).SetValue(model, new ObservableCollection<Ente>(enti));
            return model;
        }

        [Fact]
        public void Senza_codice_o_descrizione_non_si_salva()
        {
            var model = Modello();
            model.ItemCorrente = new Ente { Codice = "EBT" };
            _ = model.ItemCorrente["Codice"];
            Assert.False(model.ItemCorrente.IsValid);
            model.ItemCorrente.Descrizione = "ENTE BILATERALE TURISMO";
            _ = model.ItemCorrente["Codice"];
            Assert.True(model.ItemCorrente.IsValid);
        }

        [Fact]
        public void Un_nuovo_ente_con_un_codice_gia_presente_non_si_salva()
        {
            var model = Modello(new Ente { Id = 1, Codice = "EBT", Descrizione = "ENTE BILATERALE TURISMO" });
            model.ItemCorrente = new Ente { Codice = "EBT", Descrizione = "ALTRO" };
            model.NuovoItem = true;
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            // The model has no provider: reaching the save would throw.
            model.Aggiorna();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Codice già presente", string.Join("|", System.Windows.MessageBox.Shown.Skip(prima)));
        }
    }
}
