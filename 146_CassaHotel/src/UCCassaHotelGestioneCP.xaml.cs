/*
 * Code-behind for a cash-document view that puts the shared payments control inside its own grid.
 * Print, refresh and delete are forwarded to the CassaHotelVVM passed to the constructor, and that
 * model is also the DataContext. A right-click on the print button calls StampaFinestra instead of
 * Stampa. The holder record is fetched through GestioneAnagraficaProvider, not from the model's
 * list, while the client id still comes from the model's ListaClifor.
 */
using Controlli;
using CassaHotel.VVModel;
using GestioneAnagrafica.DataAccess;
using Libreria;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Input;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaHotelGestioneCP.xaml
    /// </summary>
    public partial class UCCassaHotelGestioneCP : UserControl
    {
        CassaHotelVVM model = null;

        public UCCassaHotelGestioneCP()
        {
            InitializeComponent();
        }
        public UCCassaHotelGestioneCP(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Clearing before adding keeps a repeated Loaded event from stacking a second payments
            // control in the grid.
            GrigliaIncassi.Children.Clear();
            // The embedded payments control gets the same model, so both views act on one
            // document.
            GrigliaIncassi.Children.Add(new UCCassaHotelGestioneIncassi(model));
            txtDescrizione.Focus();
        }

        private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnStampa_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Stampa();
        }
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaFinestra();
        }

        private void TextBox_LostFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // The document total is copied into the overall total first, so AggiornaContante works
            // from the value just edited.
            model.CassaCorrente.TotaleComplessivo = model.CassaCorrente.TotaleDocumento;
            model.AggiornaContante();
        }

        private void btnCancella_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void txtDataDocumento_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A right-click is how the date field is enabled and given focus here.
            txtDataDocumento.IsEnabled = true;
            txtDataDocumento.Focus();
        }

        private void Intestatario_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model != null)
            {
                if(model.CassaCorrente != null)
                {
                    if (model.CassaCorrente.IdAnagraficaIntestatario != null)
                    {
                        // The cast to int happens only after the null check above. The holder is
                        // read from the provider, not from a cached list.
                        model.CassaCorrente.Intestatario = GestioneAnagraficaProvider.GetAnagrafica((int)model.CassaCorrente.IdAnagraficaIntestatario);

                        // Same rule as the list-based view: the first Clifor with this registry id
                        // supplies IdCliente, and no match leaves it unchanged.
                        Model.Clifor clifor = model.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == model.CassaCorrente.IdAnagraficaIntestatario);
                        if(clifor != null)
                        {
                            model.CassaCorrente.IdCliente = clifor.Id;
                        }
                    }
                    else
                    {
                        // Clearing the holder id clears both the record and the client id.
                        model.CassaCorrente.Intestatario = null;
                        model.CassaCorrente.IdCliente = null;
                    }
                }
            }
        }
    }
}
