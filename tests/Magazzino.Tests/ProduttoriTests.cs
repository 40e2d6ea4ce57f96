extern alias ParteProduttori;

using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using ParteProduttori::Produttori.VVModel;
using Produttore = ParteProduttori::Produttori.Model.Produttori;

namespace Magazzino.Tests
{
    /// <summary>
    /// The producers (100): the check that keeps a producer from being saved (AggiornaCommand)
    /// without its code and description, and the save's refusal of a new producer whose code the
    /// list already holds. The view model's constructor reads the database, so it is made without it.
    /// </summary>
    public class ProduttoriTests
    {
        [Fact]
        public void Codice_e_descrizione_obbligatori()
        {
            var produttore = new Produttore { Codice = "P01" };
            Assert.Equal("Campo obbligatorio", produttore["Descrizione"]);
            Assert.False(produttore.IsValid);
            // Another column gets no message, but the whole item stays invalid.
            Assert.Null(produttore["Codice"]);
            Assert.False(produttore.IsValid);

            produttore.Descrizione = "Cantina Rossi";
            Assert.Null(produttore["Descrizione"]);
            Assert.True(produttore.IsValid);

            produttore.Codice = "";
            Assert.Equal("Campo obbligatorio", produttore["Codice"]);
            Assert.False(produttore.IsValid);
        }

        [Fact]
        public void Aggiorna_rifiuta_un_nuovo_produttore_con_codice_gia_presente()
        {
            var model = (ProduttoriVVM)RuntimeHelpers.GetUninitializedObject(typeof(ProduttoriVVM));
            model.ListaProduttori = new ObservableCollection<Produttore> { new Produttore { Id = 1, Codice = "P01", Descrizione = "Cantina Rossi" } };
            model.ItemCorrente = new Produttore { Codice = "P01", Descrizione = "Altro" };
            model.NuovoItem = true;

            // No provider is set: the save would throw if the check let it through.
            model.Aggiorna();

            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Attenzione! Codice già presente.", System.Windows.MessageBox.Shown);
            Assert.Single(model.ListaProduttori);
        }
    }
}
