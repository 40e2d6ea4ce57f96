using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using SituazioneScadenzeLottiMatricole.Model;
using SituazioneScadenzeLottiMatricole.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The lots, expiries and serial numbers situation (015): the departments' HACCP quantities to
    /// unload, and the checks before the unload, the recall print and the lock. The constructor reads
    /// the database, so the model is made without it and only the steps that need none run.
    /// </summary>
    public class SituazioneScadenzeLottiMatricoleTests
    {
        private static SituazioneScadenzeLottiMatricoleVVM Modello() =>
            (SituazioneScadenzeLottiMatricoleVVM)RuntimeHelpers.GetUninitializedObject(typeof(SituazioneScadenzeLottiMatricoleVVM));

        [Fact]
        public void Quantita_dei_reparti_sommate_e_rifiutate_oltre_l_esistenza_del_lotto()
        {
            var model = Modello();
            model.ScaricoCorrente = new ListaScarico { Esistenza = 3 };
            model.HaccpCorrente = new Movimentihaccp { QuantitaReparto01 = 2.5m, QuantitaReparto10 = 1m };
            Assert.False(model.AggiornaScarico());
            Assert.Equal(3.5m, model.ScaricoCorrente.QuantitaDaScaricare);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Scarico maggiore dell'esistenza", System.Windows.MessageBox.Shown);

            // No department holds anything: the row has nothing to unload (null, not 0).
            var riga = new ListaScarico { QuantitaDaScaricare = 4 };
            model.AggiornaQtaScarico(riga, new Movimentihaccp { QuantitaReparto05 = 0 });
            Assert.Null(riga.QuantitaDaScaricare);
        }

        [Fact]
        public void Scarico_chiede_un_reparto_da_1_a_10_e_non_scrive_nulla_senza_quantita()
        {
            var model = Modello();
            model.NumeroReparto = 11;
            model.CreaScarico();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Scegliere numero reparto corretto?", System.Windows.MessageBox.Shown);

            // A right department but no row with a quantity: it stops before reading the document
            // type (the list of document types is not even loaded here) or writing anything.
            model.NumeroReparto = 10;
            model.ListaScarico = new ObservableCollection<ListaScarico> { new ListaScarico { Esistenza = 2 } };
            model.CreaScarico();
            Assert.Null(model.ListaDocumentiMagazzino);
        }

        [Fact]
        public void Ritiro_chiede_articolo_e_scadenza_lotto_o_matricola()
        {
            var model = Modello();
            model.LottoFiltro = "L1";
            model.StampaRitiro();
            model.IdArticoloFiltro = 5;
            model.LottoFiltro = string.Empty;
            model.MatricolaFiltro = string.Empty;
            model.StampaRitiro();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Impostare i dati correttamente", System.Windows.MessageBox.Shown);
            Assert.Null(model.ListaRitiro);
        }

        [Fact]
        public void Blocco_chiede_la_data_di_fine()
        {
            var model = Modello();
            model.BloccoEsistenze();
            lock (System.Windows.MessageBox.Shown)
            {
                Assert.Contains("Impostare la data di fine", System.Windows.MessageBox.Shown);
                Assert.DoesNotContain("Confermi il blocco?", System.Windows.MessageBox.Shown);
            }
        }
    }
}
