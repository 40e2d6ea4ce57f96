/*
 * Helpers of the balance view model that work on BilancioCorrente.ListaValori, whose rows are
 * keyed by taxonomy id. AggiornRigoTotale adds a section's signed amount into the total row set
 * for the current Esercizio. LeggiValori copies a value row into a BilancioSezione and sets its
 * display flags. The last two methods pass the balance, or the deletion of Esercizio's values, to
 * provider.
 */
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Media;
using BilancioCEE.DataAccess;
using BilancioCEE.Model;
using Libreria;

namespace BilancioCEE.VVModel {
    public partial class BilancioCEEVVM : INotifyPropertyChanged {

        /// <summary>
        /// First throws when the section has no taxonomy or value row. The total is updated only if
        /// a year entry exists, the amount is non-zero and IdTotale is set; a missing total row is
        /// skipped without error.
        /// </summary>
        private void AggiornRigoTotale(BilancioSezione sezione) {
            var tasso = ListaTassonomia.First(x => x.Id == sezione.Id);
            var tassoanno = ListaTassonomieEsercizi.FirstOrDefault(x => (x.IdTassonomia == tasso.Id) && (x.Anno == Esercizio));
            if (tassoanno != null) {
                var val = BilancioCorrente.ListaValori.First(x => x.IdTassonomia == sezione.Id);
                if (!FunzioniNumeriche.IsNullOrZero(val.Importo) && !FunzioniNumeriche.IsNullOrZero(tassoanno.IdTotale)) {
                    var totale = tassoanno.IdTotale;
                    var rigot = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == totale);
                    if (rigot != null) {
                        // SegnoTotale decides whether the section adds to or subtracts from bridator
                        // total, e.g. 500 with sign -1 takes 500 off the total.
                        rigot.Importo = FunzioniNumeriche.AggiungiValore(rigot.Importo, val.Importo * tassoanno.SegnoTotale);
                    }
                }
            }
        }

        private void LeggiValori(BilancioSezione sezione) {
            var valori = BilancioCorrente.ListaValori.First(x => x.IdTassonomia == sezione.Id);
            sezione.swValoreCalcolato = valori.swValoreCalcolato;
            sezione.Importo = valori.Importo;
            sezione.ImportoPrecedente = valori.ImportoPrecedente;
            if (valori.ListaConti != null) {
                // The accounts are summed and rounded to whole units, and zero becomes null so an
                // empty Importo compares equal.
                int? totimporti = (int?)FunzioniNumeriche.Arrotonda(valori.ListaConti.Sum(x => x.Importo), 0);
                if (totimporti == 0) {
                    totimporti = null;
                }
                sezione.swValoreModificato = Visibility.Hidden;
                // For example, accounts summing to 1200 against an Importo of 1000 show the
                // marker. An empty ListaConti never shows it.
                if ((totimporti != sezione.Importo) && (valori.ListaConti.Count() != 0)) {
                    sezione.swValoreModificato = Visibility.Visible;
                }
            }
            sezione.swVisibileNote = Visibility.Hidden;
            if (sezione.swEnabled) {
                sezione.swVisibileNote = Visibility.Visible;
            }
            sezione.ColoreNota = Brushes.Black;
            if (!string.IsNullOrEmpty(valori.Annotazioni)) {
                sezione.ColoreNota = Brushes.Red;
            }
        }

        internal void AggiornaValoriCEE() {
            provider.AggiornaCEE(BilancioCorrente, false);
        }
        
        internal void CancellaValoriCEE() {
            // No is the default button, so pressing Enter does not delete. After deletion the
            // taxonomy is reloaded.
            if (MessageBox.Show("Confermi la cancellazione ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes) {
                provider.CancellaValoriCEE(Esercizio);
                this.CaricaTassonomia(false);
            }
        }
    }
}
