using System.Runtime.CompilerServices;
using Cmp.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The weighted average cost report (127): the checks before its print and the year that sets
    /// the date up to which the movements are replayed. The constructor and the replay read the
    /// database, so the model is made without it; the average itself is LibreriaMagazzino's
    /// Prezzi.CalcoloCMP, tested with the library.
    /// </summary>
    public class CmpTests
    {
        private static CmpVVM Modello() => (CmpVVM)RuntimeHelpers.GetUninitializedObject(typeof(CmpVVM));

        [Fact]
        public void Stampa_chiede_deposito_e_articolo_e_non_avvia_il_calcolo()
        {
            var model = Modello();
            model.swCalcolo = true;
            model.StampaIdDeposito = 0;
            model.Stampa();
            model.StampaIdDeposito = 2;
            model.StampaIdArticolo = 0;
            model.Stampa();
            lock (System.Windows.MessageBox.Shown)
            {
                Assert.Contains("Scegliere un deposito", System.Windows.MessageBox.Shown);
                Assert.Contains("Scegliere un articolo", System.Windows.MessageBox.Shown);
            }
            Assert.True(model.swCalcolo);
            Assert.Null(model.ListaStampa);
        }

        [Fact]
        public void Esercizio_porta_la_data_finale_al_31_dicembre_se_e_di_un_altro_anno()
        {
            var model = Modello();
            model.StampaDataFine = new DateTime(2023, 6, 30);
            model.StampaEsercizio = 2024;
            Assert.Equal(new DateTime(2024, 12, 31), model.StampaDataFine);
            model.StampaDataFine = new DateTime(2024, 3, 15);
            model.StampaEsercizio = 2024;
            model.StampaEsercizio = 0;
            Assert.Equal(new DateTime(2024, 3, 15), model.StampaDataFine);
        }
    }
}
