/*
 * Tests the pay-element view model by reflection on an instance built without its constructor,
 * with only its list of elements set. It covers the list filter, the validity of the current
 * element and the duplicate-code check when saving a new one. Saving reports through the static
 * MessageBox.Shown record, which the test reads under a lock.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using ElementiRetributivi.VVModel;
using Elemento = ElementiRetributivi.Model.ElementiRetributivi;

namespace Paghe.Tests
{
    /// <summary>
    /// The pay elements (335): the list's filter and what keeps an element from being saved. The
    /// view model's constructor reads the database, so it is made without it and without a provider.
    /// </summary>
    public class ElementiRetributiviTests
    {
        private static ElementiRetributiviVVM Modello(params Elemento[] elementi)
        {
            var model = (ElementiRetributiviVVM)RuntimeHelpers.GetUninitializedObject(typeof(ElementiRetributiviVVM));
            // The list is the only state set, and it is what the duplicate-code check compares
            // against.
            typeof(ElementiRetributiviVVM).GetProperty(nameof(ElementiRetributiviVVM.ListaElementiRetributivi)).SetValue(model, new ObservableCollection<Elemento>(elementi));
            return model;
        }

        [Fact]
        public void Il_filtro_cerca_nel_codice_senza_badare_alle_maiuscole()
        {
            var model = Modello();
            var filtro = typeof(ElementiRetributiviVVM).GetMethod("ListaElementiViewFiltro", BindingFlags.NonPublic | BindingFlags.Instance);
            var campo = typeof(ElementiRetributiviVVM).GetProperty("filtroelementi", BindingFlags.NonPublic | BindingFlags.Instance);
            var elemento = new Elemento { Codice = "XAB1" };
            // The filter matches any code containing the text, ignoring case: "ab" is found in
            // "XAB1", while "zz" is not.
            campo.SetValue(model, "ab");
            Assert.True((bool)filtro.Invoke(model, new object[] { elemento }));
            campo.SetValue(model, "zz");
            Assert.False((bool)filtro.Invoke(model, new object[] { elemento }));
        }

        [Fact]
        public void Un_elemento_si_salva_con_codice_tipo_e_tipo_calcolo_e_non_con_un_codice_gia_presente()
        {
            var model = Modello(new Elemento { Id = 1, Codice = "149", Descrizione = "MINIMO", Tipo = "L", TipoCalcolo = "F" });
            model.ItemCorrente = new Elemento { Codice = "149", Descrizione = "ALTRO", Tipo = "L", TipoCalcolo = "" };
            // Reading the indexer runs the validation that updates IsValid, so it is read again
            // after each change.
            _ = model.ItemCorrente["Codice"];
            Assert.False(model.ItemCorrente.IsValid);
            model.ItemCorrente.TipoCalcolo = "F";
            _ = model.ItemCorrente["Codice"];
            // Code 149 already exists, yet the element is valid: a duplicate is caught only when
            // saving a new item.
            Assert.True(model.ItemCorrente.IsValid);

            model.NuovoItem = true;
            int prima;
            // Only messages shown after this count are searched, since the shared record may
            // already hold others.
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            // The model has no provider: reaching the save would throw.
            model.Aggiorna();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Codice già presente", string.Join("|", System.Windows.MessageBox.Shown.Skip(prima)));
        }
    }
}
