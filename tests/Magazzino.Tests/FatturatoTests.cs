using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Fatturato.Model;
using Fatturato.VVModel;
using LibreriaMagazzino.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// The turnover report (064): the taxable amount of gift and return rows (price less the
    /// amount discount and three cascading discounts, times the quantity) and the contract and
    /// site check. The constructor and the search read the database, so the model is made without
    /// it.
    /// </summary>
    public class FatturatoTests
    {
        private static FatturatoVVM Modello()
        {
            var model = (FatturatoVVM)RuntimeHelpers.GetUninitializedObject(typeof(FatturatoVVM));
            model.DGMagazzino = new Dgmagazzino { CifreDecimaliPrezzo = 2 };
            return model;
        }

        private static decimal? Imponibile(FatturatoVVM model, ListaMovimenti rigo) =>
            (decimal?)typeof(FatturatoVVM).GetMethod("CalcoloImponibile", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, [rigo]);

        [Fact]
        public void Imponibile_con_sconti_a_cascata_per_quantita()
        {
            var model = Modello();
            Assert.Equal(171.00m, Imponibile(model, new ListaMovimenti { PrezzoUnitario = 100, Sconto01 = 10, Sconto02 = 5, Quantita = 2 }));
            // The amount discount comes first; each percentage is rounded to the price digits.
            // 12 - 2 = 10, less 0.005 rounded to 0.01, is 9.99; times 3 is 29.97 (not 29.99).
            Assert.Equal(29.97m, Imponibile(model, new ListaMovimenti { PrezzoUnitario = 12, ScontoImporto = 2, Sconto01 = 0.05m, Quantita = 3 }));
            // No quantity counts as one.
            Assert.Equal(90m, Imponibile(model, new ListaMovimenti { PrezzoUnitario = 100, Sconto03 = 10 }));
        }

        [Fact]
        public void Cantiere_accettato_solo_se_e_quello_dell_appalto()
        {
            var model = Modello();
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 1, Cantiere = 5 },
            };
            Assert.True(model.ctrCantiere(null, 6, "T"));
            Assert.True(model.ctrCantiere(1, 5, "T"));
            Assert.False(model.ctrCantiere(1, 6, "T"));
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Cantiere non appartenente all'appalto", System.Windows.MessageBox.Shown);
        }
    }
}
