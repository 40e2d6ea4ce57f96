/*
 * Modal picker that shows a passed-in list of Aziende and returns the one chosen. The window is
 * its own binding source. ListaAziende and AziendaSelezionata raise PropertyChanged when set. The
 * hiding ShowDialog blocks until the window closes and then returns the selection field. Exit
 * clears that field so the caller gets null, while Select closes and keeps whatever it holds.
 */
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;
using Condomini.Model;

namespace Condomini
{
    /// <summary>
    /// Logica di interazione per WPFRicercaAzienda.xaml
    /// </summary>
    public partial class WPFRicercaAzienda : Window
    {
        public event PropertyChangedEventHandler PropertyChanged;
        ObservableCollection<Aziende> listaaziende;
        Aziende aziendaselezionata;

        public ObservableCollection<Aziende> ListaAziende
        {
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
            get
            {
                return listaaziende;
            }
        }

        public Aziende AziendaSelezionata
        {
            set
            {
                aziendaselezionata = value;
                OnPropertyChanged("AziendaSelezionata");
            }
            get
            {
                return aziendaselezionata;
            }
        }

        public WPFRicercaAzienda(ObservableCollection<Aziende> listapassata)
        {
            InitializeComponent();
            ListaAziende = listapassata;
            // The window is bridator own binding source, so the XAML binds to ListaAziende and
            // AziendaSelezionata here.
            DataContext = this;
        }

        protected void OnPropertyChanged(String propertyName)
        {
            if(PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Because this uses new, the Aziende result comes back only when the call goes through a
        /// WPFRicercaAzienda reference. Through a Window reference, the base bool? version runs
        /// instead.
        /// </summary>
        new public Aziende ShowDialog()
        {
            base.ShowDialog();
            return aziendaselezionata;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Setting the field directly skips the setter, so no PropertyChanged is raised.
            // ShowDialog then returns null.
            aziendaselezionata = null;
            Close();
        }

        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            btnSeleziona.Focus();
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbAzienda.Focus();
        }

    }
}
