/*
 * Loads the lookup lists into the edit and filter combo boxes, runs a first search and opens a
 * blank negotiation. Choosing a row in the grid makes it the current negotiation, which feeds the
 * negotiation panel and resets the contact panel to a new contact. Saves and deletes go through
 * the provider and are then repeated on the in-memory collections, so the grids change without a
 * new search. The contact calls receive the whole negotiation, whose ContattoCorrente is the
 * contact the panel edits.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using ContattiCommerciali.DataAccess;
using ContattiCommerciali.Model;
using Libreria.GestioneTabelle;

namespace ContattiCommerciali
{
    /// <summary>
    /// The part's start: the negotiations found by the filters, the current one with its contacts,
    /// and a new customer, each read and saved through ContattiCommercialiProvider.
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// One provider serves every read and save of the page.
        /// </summary>
        ContattiCommercialiProvider provider = new ContattiCommercialiProvider();
        /// <summary>
        /// The list shown by dgTrattative; saves and deletes add to it or remove from it instead of
        /// searching again.
        /// </summary>
        ObservableCollection<Model.ContattiCommerciali> trattative;
        /// <summary>
        /// Kept so SalvaCliente can add a new customer to the filter's list.
        /// </summary>
        ObservableCollection<Anagrafica> filtroClienti;
        /// <summary>
        /// Set by Nuovo_Click in the constructor before any button can be used, and read by every
        /// handler.
        /// </summary>
        Model.ContattiCommerciali corrente;

        public Page1()
        {
            InitializeComponent();
            // The edit lists have no blank entry, so a new negotiation's fields stay null until
            // chosen, which Salva_Click rejects.
            cmbCliente.ItemsSource = provider.GetAnagrafiche();
            cmbTecnico.ItemsSource = provider.GetTecnici();
            cmbTipo.ItemsSource = provider.GetTipi();
            cmbStato.ItemsSource = provider.GetStati();
            // The blank first entry has Id 0, which the provider reads as "any".
            cmbFiltroCliente.ItemsSource = filtroClienti = ConVuoto(provider.GetAnagrafiche());
            cmbFiltroTecnico.ItemsSource = ConVuoto(provider.GetTecnici());
            cmbFiltroTipo.ItemsSource = ConVuoto(provider.GetTipi());
            cmbFiltroStato.ItemsSource = ConVuoto(provider.GetStati());
            // Index 0 is the blank entry added by ConVuoto, so the first search runs with no
            // filter chosen.
            cmbFiltroCliente.SelectedIndex = cmbFiltroTecnico.SelectedIndex = cmbFiltroTipo.SelectedIndex = cmbFiltroStato.SelectedIndex = 0;
            pnlCliente.DataContext = new Anagrafica();
            // The handlers are called with null sender and arguments, which neither reads; the
            // search assigns trattative before any save can use it.
            Cerca_Click(null, null);
            Nuovo_Click(null, null);
        }

        /// <summary>
        /// The new() constraint builds the blank item placed first: three technicians give four
        /// entries, the blank one at index 0.
        /// </summary>
        static ObservableCollection<T> ConVuoto<T>(IEnumerable<T> lista) where T : new()
        {
            return new ObservableCollection<T>(lista.Prepend(new T()));
        }

        private void Cerca_Click(object sender, RoutedEventArgs e)
        {
            // The field and the grid share one ObservableCollection, so later Add and Remove calls
            // show at once; IsChecked is a bool?, and "== true" turns an unset box into false.
            dgTrattative.ItemsSource = trattative = provider.CaricaDatiContattiCommerciali(
                cmbFiltroCliente.SelectedItem as Anagrafica, dpFiltroDal.SelectedDate, dpFiltroAl.SelectedDate,
                cmbFiltroTecnico.SelectedItem as Tecnici, cmbFiltroTipo.SelectedItem as Tabelle, cmbFiltroStato.SelectedItem as Tabelle,
                chkFiltroVisita.IsChecked == true, chkFiltroDimostrazione.IsChecked == true, chkFiltroTelefonata.IsChecked == true,
                chkFiltroOfferta.IsChecked == true, chkFiltroDocumentazione.IsChecked == true, chkFiltroAltro.IsChecked == true);
        }

        /// <summary>
        /// Starting a new contact here keeps the contact panel from showing a contact of the
        /// negotiation shown before.
        /// </summary>
        void Mostra(Model.ContattiCommerciali trattativa)
        {
            corrente = trattativa;
            grdTrattativa.DataContext = corrente;
            NuovoContatto_Click(null, null);
        }

        private void dgTrattative_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The type test skips a null selection, such as when the list is replaced, so the
            // current negotiation stays as it was.
            if (dgTrattative.SelectedItem is Model.ContattiCommerciali trattativa)
                Mostra(trattativa);
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e)
        {
            // The empty collection lets SalvaContatto_Click add contacts; the negotiation has no
            // saved Id until Salva_Click runs.
            Mostra(new Model.ContattiCommerciali { DataContatto = DateTime.Today, Contatti = new ObservableCollection<Contatti>() });
        }

        private void Salva_Click(object sender, RoutedEventArgs e)
        {
            // The provider saves the codes and Ids of these four, so none may be missing.
            if (!corrente.IsValid || corrente.Anagrafica == null || corrente.Tecnico == null || corrente.Tipo == null || corrente.Stato == null)
            {
                MessageBox.Show("Indicare descrizione, cliente, tipo, stato e tecnico", "Contatti commerciali");
                return;
            }
            provider.AggiornaCC(corrente);
            // A negotiation chosen from the grid is already in the list; only a new one is added.
            if (!trattative.Contains(corrente))
                trattative.Add(corrente);
            // Refresh re-reads the rows, because changed fields of an item already in the list
            // raise no collection change.
            dgTrattative.Items.Refresh();
        }

        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            // Any answer other than Yes leaves the negotiation and the list untouched.
            if (MessageBox.Show("Cancellare la trattativa?", "Contatti commerciali", MessageBoxButton.YesNo) != MessageBoxResult.Yes)
                return;
            provider.CancellaCC(corrente);
            trattative.Remove(corrente);
            // Replaces the current negotiation so no handler keeps acting on the deleted one.
            Nuovo_Click(null, null);
        }

        private void dgContatti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (dgContatti.SelectedItem is Contatti contatto)
                pnlContatto.DataContext = corrente.ContattoCorrente = contatto;
        }

        private void NuovoContatto_Click(object sender, RoutedEventArgs e)
        {
            pnlContatto.DataContext = corrente.ContattoCorrente = new Contatti { Data = DateTime.Today };
        }

        private void SalvaContatto_Click(object sender, RoutedEventArgs e)
        {
            Contatti contatto = corrente.ContattoCorrente;
            // A contact is saved under a saved negotiation, with its technician.
            if (!contatto.IsValid || corrente.Id == 0 || corrente.Tecnico == null)
            {
                MessageBox.Show("Salvare prima la trattativa e indicare la descrizione del contatto", "Contatti commerciali");
                return;
            }
            provider.AggiornaContatto(corrente);
            // Gives the in-memory contact the negotiation's technician once the save has run.
            contatto.Tecnico = corrente.Tecnico;
            // A contact chosen from the grid is already in the list; only a new one is added.
            if (!corrente.Contatti.Contains(contatto))
                corrente.Contatti.Add(contatto);
            dgContatti.Items.Refresh();
        }

        private void CancellaContatto_Click(object sender, RoutedEventArgs e)
        {
            provider.CancellaContatto(corrente);
            // Remove returns false when the contact is a new one not yet in the list.
            corrente.Contatti.Remove(corrente.ContattoCorrente);
            NuovoContatto_Click(null, null);
        }

        private void SalvaCliente_Click(object sender, RoutedEventArgs e)
        {
            // The panel's DataContext is always an Anagrafica, set in the constructor or at the
            // end of this method.
            Anagrafica cliente = (Anagrafica)pnlCliente.DataContext;
            provider.AggiornaAnagrafe(cliente);
            // Only the filter's list gets the new customer; cmbCliente keeps the list it loaded in
            // the constructor.
            filtroClienti.Add(cliente);
            corrente.Anagrafica = cliente;
            // A fresh object keeps the next customer typed from overwriting the one just saved.
            pnlCliente.DataContext = new Anagrafica();
        }
    }
}
