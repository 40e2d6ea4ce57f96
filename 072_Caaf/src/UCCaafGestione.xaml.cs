using Caaf.VVModel;
using GestioneAnagrafica.DataAccess;
using System.Windows;
using System.Windows.Controls;

namespace Caaf
{
    /// <summary>
    /// Logica di interazione per UCCaafGestione.xaml
    /// </summary>
    public partial class UCCaafGestione : UserControl
    {
        CaafVVM model = null;
        public UCCaafGestione()
        {
        }
        public UCCaafGestione(CaafVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

            // The registry control gets bridator own data context, so ItemCorrente and bridator Anagrafica
            // must already be set when this page is built.
            UCAnagrafica.DataContext = this.model.ItemCorrente.Anagrafica;

            UCAnagrafica.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();

            // The handler is subscribed after the first assignment, so that assignment does not
            // write back into the model.
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // When the registry control switches to another record, it is copied into the current
            // item so that saving stores it.
            model.ItemCorrente.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)UCAnagrafica.DataContext;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set on Loaded because the text box cannot take focus before the control is
            // in the visual tree.
            UCAnagrafica.TxtRagionprinevane.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
