using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using SchedaArticolo.Model;
using SchedaArticolo.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The item card (207): the checks before its print and the contract and site check of its
    /// filters. The constructor and the movement search read the database, so the model is made
    /// without it and only the checks run.
    /// </summary>
    public class SchedaArticoloTests
    {
        private static SchedaArticoloVVM Modello() =>
            (SchedaArticoloVVM)RuntimeHelpers.GetUninitializedObject(typeof(SchedaArticoloVVM));

        [Fact]
        public void Stampa_chiede_deposito_e_articolo_prima_di_cercare_i_movimenti()
        {
            var model = Modello();
            model.Stampa();
            model.StampaIdDeposito = 3;
            model.Stampa();
            lock (System.Windows.MessageBox.Shown)
            {
                Assert.Contains("Scegliere un deposito", System.Windows.MessageBox.Shown);
                Assert.Contains("Scegliere un articolo", System.Windows.MessageBox.Shown);
            }
            Assert.Null(model.ListaStampa);
        }

        [Fact]
        public void Cantiere_accettato_solo_se_e_quello_dell_appalto()
        {
            var model = Modello();
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 1, Cantiere = 5 },
                new Aziendeappaltocommessa { Id = 2 },
            };
            // Either side missing or zero: nothing to check.
            Assert.True(model.ctrCantiere(null, 5, "T"));
            Assert.True(model.ctrCantiere(1, 0, "T"));
            Assert.True(model.ctrCantiere(1, 5, "T"));
            Assert.False(model.ctrCantiere(1, 6, "T"));
            // A contract with no site refuses every site.
            Assert.False(model.ctrCantiere(2, 5, "T"));
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Cantiere non appartenente all'appalto", System.Windows.MessageBox.Shown);
        }
    }
}
