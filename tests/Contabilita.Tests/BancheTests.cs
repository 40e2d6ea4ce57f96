using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using Banche.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The banks' "Vai a" search (BancheVVM.PosizionaBanca, run by btnVaiA): an ABI other than zero
    /// is looked up exactly and wins over the name; otherwise the name is a substring in any case.
    /// A search with no result selects nothing and says so. The constructor reads the banks from
    /// the database, so the model is made without it.
    /// </summary>
    public class BancheTests
    {
        private static BancheVVM Modello()
        {
            var model = (BancheVVM)RuntimeHelpers.GetUninitializedObject(typeof(BancheVVM));
            model.ListaBanche = new ObservableCollection<Banche.Model.Banche>
            {
                new Banche.Model.Banche { Abi = 3069, Descrizione = "Intesa Sanpaolo", Stato = "A" },
                new Banche.Model.Banche { Abi = 5034, Descrizione = "Banco BPM", Stato = "A" },
                new Banche.Model.Banche { Abi = 8327, Descrizione = "Banca di Credito Cooperativo di Roma", Stato = "A" }
            };
            return model;
        }

        [Fact]
        public void AbiPrimaDelNomeENomeSenzaMaiuscole()
        {
            var model = Modello();
            model.AbiVaiA = 5034;
            model.BancaVaiA = "sanpaolo";
            Assert.Equal(5034, model.PosizionaBanca().Abi);
            Assert.Equal(5034, model.BancaSelezionata.Abi);

            model.AbiVaiA = 0;
            Assert.Equal(3069, model.PosizionaBanca().Abi);
            model.AbiVaiA = null;
            model.BancaVaiA = "CREDITO coop";
            Assert.Equal(8327, model.PosizionaBanca().Abi);
        }

        [Fact]
        public void RicercaSenzaRisultatoNonSpostaLaSelezione()
        {
            var model = Modello();
            model.BancaSelezionata = model.ListaBanche[1];
            model.AbiVaiA = 3068;
            model.BancaVaiA = "Intesa";
            Assert.Null(model.PosizionaBanca());
            model.AbiVaiA = null;
            model.BancaVaiA = "Unicredit";
            Assert.Null(model.PosizionaBanca());
            Assert.Same(model.ListaBanche[1], model.BancaSelezionata);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("La ricerca non ha prodotto risultati", System.Windows.MessageBox.Shown);
        }
    }
}
