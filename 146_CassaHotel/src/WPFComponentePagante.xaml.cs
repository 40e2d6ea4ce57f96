/*
 * Lets the user pick the paying party, kept as OspiteCorrente in the shared model, and close;
 * exiting clears that choice so it is left null.
 */
using CassaHotel.VVModel;
using Libreria;
using System.Windows;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFComponentePagante.xaml
    /// </summary>
    public partial class WPFComponentePagante : Window
    {
        private CassaHotelVVM model = null;

        public WPFComponentePagante()
        {
            InitializeComponent();
        }
        public WPFComponentePagante(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            this.model.OspiteCorrente = null;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Aggiorna keeps the window open until a guest is chosen.
            if (this.model.OspiteCorrente == null) return;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.cmbDestinatario.Focus();
        }
    }
}
