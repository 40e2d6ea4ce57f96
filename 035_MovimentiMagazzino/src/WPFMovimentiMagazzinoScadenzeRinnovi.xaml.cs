/*
 * Dialog that lists expiry/renewal rows (Movimentazionearticoli) for a warehouse movement and
 * edits one at a time. Each row may be linked to a referente. The list, the row being edited
 * (MovimentoScadenze) and the chosen referente all live on the shared model. Double-click loads a
 * row into the editor and Nuovo prepares a blank one. Aggiorna validates, adds and saves the row,
 * while Cancella deletes it after confirmation. Both Aggiorna and Cancella then reset the editor
 * to a new row.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System.Linq;
using System.Windows.Input;
using MovimentiMagazzino.VVModel;
using GestioneAnagrafica.Model;

namespace MovimentiMagazzino
{

    public partial class WPFMovimentiMagazzinoScadenzeRinnovi : Window
    {

        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoScadenzeRinnovi()
        {

        }

        public WPFMovimentiMagazzinoScadenzeRinnovi(MovimentiMagazzinoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        public void ShowDialog()
        {
            base.ShowDialog();
        }

        #region Eventi

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            NuovoScadenzaReferente();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            AggiornaScadenzaReferente();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            CancellaScadenzaReferente();
        }

        #endregion

        #region Metodi

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.lstArticoli.SelectedItem == null) return;

            model.MovimentoScadenze = this.lstArticoli.SelectedItem as Movimentazionearticoli;
            // This is null when the row has no IdReferente or its id is not in ListaReferenti, and
            // a later save treats null as "no referente".
            model.ReferenteScadenza = model.ListaReferenti.FirstOrDefault(x => x.Id == model.MovimentoScadenze.IdReferente);

            this.txtDataScadenza.Focus();
        }

        private void NuovoScadenzaReferente()
        {
            model.MovimentoScadenze = new Movimentazionearticoli();
            // The new row is linked to the movement identified by IdMovimentoScadenza. It has Id
            // 0, which Aggiorna and Cancella read as "not yet saved".
            model.MovimentoScadenze.IdMovimentiMagazzinoArticoli = model.IdMovimentoScadenza;
            // The default expiry is the document date plus AnniRinnovo years: a document dated in
            // year N with AnniRinnovo 2 gives the same day in year N+2.
            model.MovimentoScadenze.DataScadenza = model.ItemCorrente.DataDocumento.AddYears(model.AnniRinnovo);
            model.ReferenteScadenza = null;

            this.txtDataScadenza.Focus();
        }

        private void AggiornaScadenzaReferente()
        {
            if (model.MovimentoScadenze.DataScadenza.IsNullOrZero())
            {
                MessageBox.Show("Data scadenza obbligatoria", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                this.txtDataScadenza.Focus();
                return;
            }

            // Duplicates are checked excluding the edited row by Id. Only one row may have no
            // referente, and each referente may appear in at most one row.
            if (model.ReferenteScadenza == null)
            {
                if (model.ListaMovimentiScadenze.Where(x => x.Id != model.MovimentoScadenze.Id && (!x.IdReferente.HasValue)).Count() != 0)
                {
                    MessageBox.Show("Elemento già presente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    this.txtDataScadenza.Focus();
                    return;
                }
            }
            else
            {
                if (model.ListaMovimentiScadenze.Where(x => x.Id != model.MovimentoScadenze.Id && x.IdReferente == model.ReferenteScadenza.Id).Count() != 0)
                {
                    MessageBox.Show("Elemento già presente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    this.txtDataScadenza.Focus();
                    return;
                }
            }

            // Both fields are cleared first, so a row switched to "no referente" loses its
            // previous id and name.
            model.MovimentoScadenze.IdReferente = null;
            model.MovimentoScadenze.RagionprineVaneReferente = string.Empty;
            if (model.ReferenteScadenza != null)
            {
                model.MovimentoScadenze.IdReferente = model.ReferenteScadenza.Id;
                model.MovimentoScadenze.RagionprineVaneReferente = model.ReferenteScadenza.NomeCompleto;
            }

            // A row with Id 0 is appended to the list once before being passed to
            // AggiornaMovimento. Rows with a non-zero Id are only saved.
            if (model.MovimentoScadenze.Id == 0) model.ListaMovimentiScadenze.Add(model.MovimentoScadenze);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(model.MovimentoScadenze);
            NuovoScadenzaReferente();
        }

        private void CancellaScadenzaReferente()
        {
            // An unsaved row has nothing stored to delete, so the method returns without asking.
            if (model.MovimentoScadenze.Id == 0) return;
            // No is the default button, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // The row leaves the list before CancellaMovimento runs, and the editor is then
                // reset so the deleted instance is no longer being edited.
                model.ListaMovimentiScadenze.Remove(model.MovimentoScadenze);
                LibreriaMagazzino.MovimentiMagazzino.CancellaMovimento(model.MovimentoScadenze);
                NuovoScadenzaReferente();
            }
        }
        #endregion
    }
}
