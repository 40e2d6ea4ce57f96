/*
 * Modal municipality picker over model.ListaComuni, with a case-insensitive substring filter on
 * Descrizione. Choosing a row writes its CodiceCatastale, Cap, Descrizione and Provincia onto the
 * view model's current customer. It also shows the name on the btnLocalita button of model.UCVB,
 * so model.ClienteCorrente must be set before the window opens.
 */
using GestioneAnagrafica.Model;
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using Venditabanco.VVModel;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per WPFVenditabancoRicercaComuni.xaml
    /// </summary>
    public partial class WPFVenditabancoRicercaComuni : Window, INotifyPropertyChanged
    {

        public ICollectionView ListaComuniView;
        private string filtrocomune;
        public string FiltroComune
        {
            get
            {
                return filtrocomune;
            }
            set
            {
                filtrocomune = value;
                // Reassigning Filter makes the view run ListaClienteViewFiltro again over the
                // municipalities.
                ListaComuniView.Filter = ListaClienteViewFiltro;
                OnPropertyChanged("FiltroComune");
            }
        }

        VenditabancoVVM model = null;
        public WPFVenditabancoRicercaComuni()
        {
        }
        public WPFVenditabancoRicercaComuni(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            lstComuni.ItemsSource = model.ListaComuni;
            // The view must exist before FiltroComune changes, because that setter assigns its
            // Filter.
            ListaComuniView = CollectionViewSource.GetDefaultView(model.ListaComuni);
            txtFiltroComune.Focus();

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
            SelezionaComune();
        }

        /// <summary>
        /// An empty filter keeps every municipality. Otherwise both sides are uppercased before
        /// Contains, so "ros" matches "Grosseto" through "GROSSETO" containing "ROS".
        /// </summary>
        private bool ListaClienteViewFiltro(object item)
        {
            Comuni comune = (Comuni)item;
            if (comune == null) return false;
            if (string.IsNullOrEmpty(FiltroComune)) return true;
            if (!comune.Descrizione.ToUpper().Contains(FiltroComune.ToUpper()))
                return false;
            return true;
        }

        private void SelezionaComune()
        {
            // With no selection the customer is left unchanged and the window stays open.
            if (lstComuni.SelectedItem == null) return;
            Comuni comune = (Comuni)lstComuni.SelectedItem;
            // CodiceCatastale is stored in ComuneLegale, and Descrizione is stored in Citta.
            model.ClienteCorrente.ComuneLegale = comune.CodiceCatastale;
            model.ClienteCorrente.Cap = comune.Cap;
            model.ClienteCorrente.Citta = comune.Descrizione;
            model.ClienteCorrente.Provincia = comune.Provincia;
            model.UCVB.btnLocalita.Content = comune.Descrizione;
            this.DialogResult = true;
            this.Close();
        }
        private void lstComuni_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            SelezionaComune();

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
