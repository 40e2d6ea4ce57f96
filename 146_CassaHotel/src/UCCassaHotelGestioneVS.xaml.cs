/*
 * A user control bound to a CassaHotelVVM that forwards its buttons and focus events to that view
 * model. When loaded, it hosts a UCCassaHotelGestioneIncassi built on the same model inside
 * GrigliaIncassi. The parameterless constructor leaves model null, so every handler here needs the
 * constructor that takes the model.
 */
using CassaHotel.Model;
using CassaHotel.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.ModelVV;
using Libreria;
using LibreriaStampe;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Threading;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaHotelGestioneVS.xaml
    /// </summary>
    public partial class UCCassaHotelGestioneVS : UserControl
    {
        private VVModel.CassaHotelVVM model = null;

        public UCCassaHotelGestioneVS()
        {
            InitializeComponent();
        }
        public UCCassaHotelGestioneVS(VVModel.CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Clearing first keeps a single incassi control even if Loaded fires again, which WPF
            // does each time the control re-enters the visual tree.
            GrigliaIncassi.Children.Clear();
            GrigliaIncassi.Children.Add(new UCCassaHotelGestioneIncassi(model));
            txtDescrizione.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        /// <summary>
        /// A right-click on the print button calls StampaFinestra instead of Stampa.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaFinestra();
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // TotaleComplessivo is set from TotaleDocumento before AggiornaContante runs, so the
            // cash recalculation sees the current total.
            model.CassaCorrente.TotaleComplessivo = model.CassaCorrente.TotaleDocumento;
            model.AggiornaContante();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void txtDataDocumento_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right-click enables the date box and moves focus into it.
            txtDataDocumento.IsEnabled = true;
            txtDataDocumento.Focus();
        }
    }
}
