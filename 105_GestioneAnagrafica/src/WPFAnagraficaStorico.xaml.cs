/*
 * Lists the history rows of one registry record and lets the user add, save or delete one. The
 * window binds to itself. Editing goes through StoricoCorrente, and GestioneAnagraficaProvider
 * reads and writes the rows. After each successful save or delete the list is reloaded and the
 * current row is cleared.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

namespace GestioneAnagrafica
{
    /// <summary>
    /// History of a registry record: the name and addresses it had until each end-of-validity
    /// date, kept in the anagraficastorico table through GestioneAnagraficaProvider.
    /// </summary>
    public partial class WPFAnagraficaStorico : Window, INotifyPropertyChanged
    {
        private readonly Anagrafica anagrafica;

        private ObservableCollection<Anagraficastorico> listastorici;
        public ObservableCollection<Anagraficastorico> ListaStorici
        {
            get { return listastorici; }
            set { listastorici = value; OnPropertyChanged("ListaStorici"); }
        }

        private Anagraficastorico storicocorrente;
        public Anagraficastorico StoricoCorrente
        {
            get { return storicocorrente; }
            set { storicocorrente = value; OnPropertyChanged("StoricoCorrente"); }
        }

        /// <summary>
        /// The empty delegate lets OnPropertyChanged raise the event without a null check, even
        /// when nothing has subscribed.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public WPFAnagraficaStorico(Anagrafica anagrafica)
        {
            InitializeComponent();
            this.anagrafica = anagrafica;
            // Setting the window as its own DataContext lets the XAML bind to ListaStorici and
            // StoricoCorrente.
            DataContext = this;
            CaricaStorici();
        }

        private void CaricaStorici()
        {
            ListaStorici = GestioneAnagraficaProvider.GetStorici(anagrafica.Id);
            // The current row is cleared after the reload because it belongs to the list that was
            // just replaced.
            StoricoCorrente = null;
        }

        /// <summary>
        /// A new history row starts from the record's current name and addresses.
        /// </summary>
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // The new row is not added to ListaStorici. It only shows up in the list after
            // Aggiorna saves it and the list is reloaded.
            StoricoCorrente = new Anagraficastorico
            {
                IdAnagrafica = anagrafica.Id,
                RagionprineVane = anagrafica.RagionprineVane,
                TipologiaIndirizzoLegale = anagrafica.TipologiaIndirizzoLegale,
                IndirizzoLegale = anagrafica.IndirizzoLegale,
                NumeroCivicoLegale = anagrafica.NumeroCivicoLegale,
                ComuneLegale = anagrafica.ComuneLegale,
                LocalitaLegale = anagrafica.LocalitaLegale,
                CapLegale = anagrafica.CapLegale,
                IndirizzoDomicilio = anagrafica.IndirizzoDomicilio,
                ComuneDomicilio = anagrafica.ComuneDomicilio,
                CapDomicilio = anagrafica.CapDomicilio,
            };
            txtDataFineValidita.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // With no current row there is nothing to save.
            if (StoricoCorrente == null)
                return;
            // When saving fails, the list and the current row are kept, so the user can correct
            // the row and try again.
            if (GestioneAnagraficaProvider.AggiornaStorico(StoricoCorrente))
                CaricaStorici();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // A row with Id 0 is treated as not yet stored, so there is nothing to delete.
            if (StoricoCorrente == null || StoricoCorrente.Id == 0)
                return;
            // No is the default button, and answering No leaves the list and the current row
            // unchanged.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (GestioneAnagraficaProvider.CancellaStorico(StoricoCorrente))
                CaricaStorici();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
