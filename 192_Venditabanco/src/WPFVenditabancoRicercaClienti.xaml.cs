/*
 * Modal customer picker over model.ListaClienti, filtered through that collection's default view.
 * The search types are loaded from GestoreTabelle table 14 with "R" preselected, and FiltroCliente
 * is matched according to the chosen type. Choosing a customer reloads it through the view model
 * and runs ImpostaClient. It then copies the customer's sales terms onto the current receipt, so
 * the receipt follows the newly chosen customer.
 */
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using Venditabanco.VVModel;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per WPFVenditabancoRicercaClienti.xaml
    /// </summary>
    public partial class WPFVenditabancoRicercaClienti : Window, INotifyPropertyChanged
    {
        public ICollectionView ListaClienteView;
        private string filtrocliente;
        public string FiltroCliente
        {
            get
            {
                return filtrocliente;
            }
            set
            {
                filtrocliente = value;
                // Reassigning Filter refreshes the view. TipoRicercaAnagrafica has no such setter,
                // so a new search type only takes effect the next time FiltroCliente changes.
                ListaClienteView.Filter = ListaClienteViewFiltro;
                OnPropertyChanged("FiltroCliente");
            }
        }
        public Tabelle TipoRicercaAnagrafica
        {
            get; set;
        }
        public ObservableCollection<Tabelle> ListaTipiRicerca
        {
            get; set;
        }
        VenditabancoVVM model = null;
        public WPFVenditabancoRicercaClienti()
        {
        }
        public WPFVenditabancoRicercaClienti(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            ListaTipiRicerca = GestoreTabelle.GetTabelle(14, OrdineTabelle.Ordinamento, ValoreNullo.Galleggiante);
            cmbTopiRicerca.ItemsSource = ListaTipiRicerca;
            // FirstOrDefault yields null if the table has no "R" row. The filter then skips the
            // type check and keeps every customer.
            TipoRicercaAnagrafica = ListaTipiRicerca.FirstOrDefault(x => x.Codice == "R");
            lstCliente.ItemsSource = model.ListaClienti;
            // FiltroCliente's setter assigns this view's Filter, so the view has to exist before
            // any filter text arrives.
            ListaClienteView = CollectionViewSource.GetDefaultView(model.ListaClienti);
            txtFiltroCliente.Focus();

        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            SelezionaCliente();
        }

        /// <summary>
        /// Type "C" needs the text to parse as an integer equal to Codice: "12" keeps only customer
        /// 12, and "12a" hides every customer. "R" is a case-insensitive substring test on
        /// RagionprineVane, while "P" and "F" are case-insensitive prefix tests on PartitaIva and
        /// CodiceFiscale. Any other code keeps every item.
        /// </summary>
        private bool ListaClienteViewFiltro(object item)
        {
            ClientiFornitori cliente = (ClientiFornitori)item;
            if (cliente == null)
                return false;
            if (string.IsNullOrEmpty(FiltroCliente)) return true;
            if (TipoRicercaAnagrafica != null)
            {
                switch (TipoRicercaAnagrafica.Codice)
                {
                    case "C":
                        if (!int.TryParse(FiltroCliente, out int codice) || cliente.Codice != codice)
                            return false;
                        break;
                    case "R":
                        if (!cliente.RagionprineVane.ToUpper().Contains(FiltroCliente.ToUpper()))
                            return false;
                        break;
                    case "P":
                        if (!cliente.PartitaIva.ToUpper().StartsWith(FiltroCliente.ToUpper()))
                            return false;
                        break;
                    case "F":
                        if (!cliente.CodiceFiscale.ToUpper().StartsWith(FiltroCliente.ToUpper()))
                            return false;
                        break;

                }
            }
            return true;
        }

        private void SelezionaCliente()
        {
            // Cleared first, so when no row is selected the model is left with no current
            // customer.
            model.ClienteCorrente = null;
            if (lstCliente.SelectedItem == null) return;
            // The list row only supplies the Id. LetturaCliente returns the customer object that
            // becomes ClienteCorrente. ImpostaClient then runs on that object before its fields
            // are copied below.
            model.ClienteCorrente = model.LetturaCliente((lstCliente.SelectedItem as ClientiFornitori).Id);
            model.ImpostaClient();
            model.ScontrinoCorrente.IdClifor = model.ClienteCorrente.Id;
            model.ScontrinoCorrente.IdListinoVendita = model.ClienteCorrente.IdListinoVendita;
            model.ScontrinoCorrente.CodicePagamento = model.ClienteCorrente.CondizionePagamento;
            model.ScontrinoCorrente.Iban = model.ClienteCorrente.Iban;
            model.ScontrinoCorrente.EsenzioneIva = model.ClienteCorrente.EsenzioneIva;
            model.ScontrinoCorrente.IdTipoPorto = model.ClienteCorrente.IdTipoPorto;
            model.ScontrinoCorrente.IdTipoSpedizione = model.ClienteCorrente.IdTipoSpedizione;
            model.ScontrinoCorrente.swCalcoloSpeseFattura = model.ClienteCorrente.swCalcoloSpeseFattura;
            model.ScontrinoCorrente.swRaggruppamentoDDT = model.ClienteCorrente.swRaggruppamentoDDT;
            model.ScontrinoCorrente.swRaggruppamentoOrdini = model.ClienteCorrente.swRaggruppamentoOrdini;
            model.ScontrinoCorrente.swRaggruppamentoDestinazioni = model.ClienteCorrente.swRaggruppamentoDestinazioni;
            model.ScontrinoCorrente.NumeroCopieFatture = model.ClienteCorrente.NumeroCopieFatture;
            // The customer's fixed discount becomes the receipt's first discount.
            model.ScontrinoCorrente.Sconto01 = model.ClienteCorrente.ScontoFisso;
            // DialogResult true tells the caller that a customer was chosen; Esci closes the
            // window without setting it.
            this.DialogResult = true;
            this.Close();
        }
        private void lstCliente_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            SelezionaCliente();
        }
        #region Gestione Eventi
        public event PropertyChangedEventHandler PropertyChanged;
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
    }
}
