/*
 * The tests build the view model without running its constructor and set only the collections that
 * each step reads. They call the steps directly, and the private ones through reflection by name.
 * Results are read back from the model's properties and from the texts that MessageBox.Shown
 * collects. Each test locks that list before reading it, because other tests add to it too.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using LibreriaMagazzino.Model;
using Stampadocumenti.Model;
using Stampadocumenti.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The documents print (264): the contract and site check of its filters, the activity that a
    /// final run posts with, the numbering of a manually numbered type and the empty selection of
    /// the management page. The constructor and the print read the database, so the model is made
    /// without it.
    /// </summary>
    public class StampadocumentiTests
    {
        /// <summary>
        /// GetUninitializedObject skips the constructor and every field initializer, so any field
        /// the test does not set stays null or default, and a step that reads one will fail.
        /// </summary>
        private static StampadocumentiVVM Modello() =>
            (StampadocumentiVVM)RuntimeHelpers.GetUninitializedObject(typeof(StampadocumentiVVM));

        /// <summary>
        /// Looks up a non-public instance method by name and returns its result boxed. If the
        /// method is renamed, GetMethod returns null and Invoke throws; if it is overloaded, the
        /// lookup is ambiguous.
        /// </summary>
        private static object Privato(StampadocumentiVVM model, string metodo, params object[] argomenti) =>
            typeof(StampadocumentiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        [Fact]
        public void Cantiere_accettato_solo_se_e_quello_dell_appalto()
        {
            var model = Modello();
            // The first contract has no Id and no site; the second ties contract 1 to site 5.
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 1, Cantiere = 5 },
            };
            // Contract 0 passes with any site, a null site passes, the contract's own site passes,
            // and only another site is refused with the message.
            Assert.True(model.ctrCantiere(0, 6, "T"));
            Assert.True(model.ctrCantiere(1, null, "T"));
            Assert.True(model.ctrCantiere(1, 5, "T"));
            Assert.False(model.ctrCantiere(1, 6, "T"));
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Cantiere non appartenente all'appalto", System.Windows.MessageBox.Shown);
        }

        [Fact]
        public void Attivita_dal_deposito_del_documento_poi_dal_principale_o_dalle_righe_poi_dal_primo()
        {
            var model = Modello();
            // Warehouse 2 has no activity and warehouse 3 is the main one, so each case below can
            // reach a different source.
            model.ListaDepositi = new ObservableCollection<Deposito>
            {
                new Deposito { Id = 1, IdAziendeAttivita = 10, CodiceAttivita = 1 },
                new Deposito { Id = 2 },
                new Deposito { Id = 3, IdAziendeAttivita = 30, CodiceAttivita = 3, swDepositoPrincipale = true },
                new Deposito { Id = 4, IdAziendeAttivita = 40, CodiceAttivita = 4 },
            };
            (int, int) Attivita(int? deposito, params int?[] depositirighe)
            {
                // Builds a movement on the given document warehouse, with one article line for
                // each warehouse passed after it.
                var movimento = new Movimentimagazzino { IdDeposito = deposito };
                movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(
                    depositirighe.Select(d => new Movimentimagazzinoarticoli { IdDeposito = d }));
                // clcAttivita returns nothing useful here; its result is left in IdAttivita and
                // CodiceAttivita.
                Privato(model, "clcAttivita", movimento);
                return (model.IdAttivita, model.CodiceAttivita);
            }
            // Warehouse 1 has an activity, so it wins even though the line is on warehouse 4.
            Assert.Equal((10, 1), Attivita(1, 4));
            // Warehouse 2 has no activity and there are no lines, so the main warehouse 3 gives
            // (30, 3).
            Assert.Equal((30, 3), Attivita(2));
            // With lines, the null line is skipped and warehouse 4 gives (40, 4), ahead of both
            // warehouse 1 after it and the main warehouse.
            Assert.Equal((40, 4), Attivita(2, null, 4, 1));
            // Lines with no warehouse fall back to the first warehouse of the list.
            Assert.Equal((10, 1), Attivita(null, null, 0));
        }

        [Fact]
        public void Numerazione_manuale_lascia_il_documento_senza_numero()
        {
            var model = Modello();
            // TipoNumerazione "M" makes AggiornaNumeroDocumento return an empty number; a null
            // current type below gives the same.
            model.DocumentoCorrente = new Documentimagazzino { Codice = "DDT", TipoNumerazione = "M" };
            Assert.Equal(string.Empty, Privato(model, "AggiornaNumeroDocumento", new Movimentimagazzino()));
            model.DocumentoCorrente = null;
            Assert.Equal(string.Empty, Privato(model, "AggiornaNumeroDocumento", new Movimentimagazzino()));
        }

        [Fact]
        public void Stampa_della_selezione_senza_documenti_scelti_avvisa_e_non_stampa()
        {
            var model = Modello();
            model.ElencoDocumenti = new ObservableCollection<Movimentimagazzino>
            {
                new Movimentimagazzino { Id = 1, swSelezione = false },
                new Movimentimagazzino { Id = 2, swSelezione = false },
            };
            // No row has swSelezione set, so the step shows its message instead of printing.
            model.StampaSelezione();
            // The list is emptied even though nothing was printed.
            Assert.Empty(model.ElencoDocumenti);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Nessun DDT selezionato", System.Windows.MessageBox.Shown);
        }
    }
}
