using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using CreazioneOrdini.DataAccess;
using CreazioneOrdini.Model;
using CreazioneOrdini.VVModel;
using LibreriaMagazzino.Model;
using ArticoloOrdine = CreazioneOrdini.Model.ListaArticoli;

namespace Magazzino.Tests
{
    /// <summary>
    /// The supplier orders (321): the checks made before an order is written and the choice of the
    /// best supplier. The constructor, the load and the writing of the orders read the database,
    /// so the model is made without it and only the steps that don't reach it are run.
    /// </summary>
    public class CreazioneOrdiniTests
    {
        private static CreazioneOrdiniVVM Modello()
        {
            var model = (CreazioneOrdiniVVM)RuntimeHelpers.GetUninitializedObject(typeof(CreazioneOrdiniVVM));
            model.IdDocumento = 4;
            model.IdDeposito = 2;
            model.ListaDocumenti = new ObservableCollection<Documentimagazzino> { new Documentimagazzino { Id = 4 } };
            model.ListaDepositi = new ObservableCollection<Deposito> { new Deposito { Id = 2 } };
            return model;
        }

        [Fact]
        public void CreaOrdini_non_scrive_nulla_se_un_articolo_da_ordinare_non_ha_fornitore()
        {
            var model = Modello();
            model.ListaArticoli = new ObservableCollection<ArticoloOrdine>
            {
                new ArticoloOrdine { IdArticolo = 1, IdFornitore = 7, QuantitaDaOrdinare = 3, Selezione = true },
                new ArticoloOrdine { IdArticolo = 2, QuantitaDaOrdinare = 5, Selezione = true },
            };
            model.CreaOrdini();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Presenza di articoli senza fornitore", System.Windows.MessageBox.Shown);
            // Refused before the order document is taken.
            Assert.Null(model.DocumentoMagazzinoCorrente);
            Assert.True(model.swEsci);
        }

        [Fact]
        public void CreaOrdini_scarta_le_quantita_zero_e_scrive_solo_le_righe_selezionate()
        {
            var model = Modello();
            model.ListaArticoli = new ObservableCollection<ArticoloOrdine>
            {
                new ArticoloOrdine { IdArticolo = 1, IdFornitore = 9, QuantitaDaOrdinare = 3 },
                new ArticoloOrdine { IdArticolo = 2, QuantitaDaOrdinare = 0 },
                new ArticoloOrdine { IdArticolo = 3, IdFornitore = 7, QuantitaDaOrdinare = 1 },
            };
            // No row selected: no order is opened, so nothing reaches the database.
            model.CreaOrdini();
            Assert.Equal(new[] { 3, 1 }, model.ListaArticoli.Select(x => x.IdArticolo));
            Assert.Equal(4, model.DocumentoMagazzinoCorrente.Id);
            Assert.Equal(0, model.Rigo);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Creazione ordini terminata", System.Windows.MessageBox.Shown);
        }

        [Fact]
        public void Fornitore_migliore_e_quello_con_l_ultimo_acquisto_al_prezzo_netto_piu_basso()
        {
            var acquisti = new[]
            {
                // Supplier 5 was the cheapest once, but its latest purchase costs 12 a unit.
                new ListaMovimenti { IdClifor = 5, DataDocumento = new DateTime(2024, 1, 10), Quantita = 10, TotaleImponibile = 80 },
                new ListaMovimenti { IdClifor = 5, DataDocumento = new DateTime(2024, 6, 10), Quantita = 10, TotaleImponibile = 120 },
                new ListaMovimenti { IdClifor = 8, DataDocumento = new DateTime(2024, 3, 1), Quantita = 4, TotaleImponibile = 40 },
                // A row with no quantity gives no price.
                new ListaMovimenti { IdClifor = 9, DataDocumento = new DateTime(2024, 7, 1), Quantita = 0, TotaleImponibile = 1 },
            };
            Assert.Equal(8, CreazioneOrdiniProvider.FornitoreMigliore(acquisti));
            Assert.Null(CreazioneOrdiniProvider.FornitoreMigliore(acquisti.Where(x => x.IdClifor == 9)));
        }
    }
}
