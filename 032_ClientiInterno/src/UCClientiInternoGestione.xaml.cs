/*
 * Code-behind for the customer registry panel, which shows the Anagrafica of the model's current
 * customer in the embedded UCAnagrafica control. The constructor points UCAnagrafica at
 * ItemCorrente.Anagrafica and fills its combo boxes from the model's lists and from
 * RicercaComuneProvider. It then subscribes to DataContextChanged, so any later change of that
 * context is written back to the customer. On load it marks the active panel, rebuilds the side
 * panel and puts focus in the first text box.
 */
using ClientiInterno.VVModel;
using GestioneAnagrafica.DataAccess;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoGestione.xaml
    /// </summary>
    public partial class UCClientiInternoGestione : UserControl
    {
        private ClientiInternoVVM model = null;

        public UCClientiInternoGestione()
        {
        }

        public UCClientiInternoGestione(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            UCAnagrafica.DataContext = this.model.ItemCorrente.Anagrafica;
            UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
            UCAnagrafica.CmbTipoindirizzo.ItemsSource = this.model.ListaTipiIndirizzi;
            UCAnagrafica.CmbTiposoggetto.ItemsSource = this.model.ListaTipoSoggetto;
            // Birthplace uses bridator own list; legal and home address share the other.
            UCAnagrafica.CmbComuneNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbComuneDomicilio.ItemsSource = RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();
            // The subscription comes after the DataContext is assigned above, so that first
            // assignment does not call the handler.
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // The explicit cast throws InvalidCastException if the new DataContext is a non-null
            // object of another type.
            model.ItemCorrente.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)UCAnagrafica.DataContext;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Anagrafica";
            model.CreaPannelloAnagrafica(stackPanel1);
            UCAnagrafica.TxtRagionprinevane.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
        }
    }    
}
