using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;

namespace SchedeContabili
{
    /// <summary>
    /// Interaction logic for UCSchedeContabiliGestione.xaml
    /// </summary>
    public partial class UCSchedeContabiliGestione : UserControl
    {
        private VVModel.SchedeContabiliVVM model = null;

        public UCSchedeContabiliGestione(VVModel.SchedeContabiliVVM model )
        {
            
            InitializeComponent();            
            this.model = model;
            // Gives the view-model a reference back to this form while it is shown; set before the
            // bindings, whose first selections call back into the view-model's lists.
            model.UCSC = this; 
            this.DataContext = this.model;

        }

        /// <summary>
        /// Builds no components and leaves the model null; the Loaded handler would fail on a
        /// control created this way.
        /// </summary>
        public UCSchedeContabiliGestione()
        {
            
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // A new sheet needs bridator code typed first; an existing sheet's code is the key, so it
            // is disabled and focus starts on the description.
            if (model.NuovoItem)
            {
                txtCodice.Focus();
            }
            else
            {
                txtCodice.IsEnabled = false;
                txtDescrizione.Focus();
            }

            // Preloaded sheets lock their fields (Precaricato false) unless debug mode is on; any
            // other sheet, or a null flag, stays editable.
            if (model.ItemCorrente.Precaricato.HasValue && model.ItemCorrente.Precaricato.Value && (!InfoGlobali.ModalitaDebug))
            {
                model.Precaricato = false;
            }
            else
            {
                model.Precaricato = true;
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbTipoScheda_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.VisualizzaListe();
        }

        private void txtCodice_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Leaving the code field triggers the cost-account lookup for the typed code.
            model.GetContiCosti();
        }

        private void lstCEE_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaCEE((Model.Raccorditassonomia)lstCEE.SelectedItem);
        }

        private void cmbTassonomia_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaListaCEE();
        }

        private void lstNI_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaNI((Model.Raccorditassonomia)lstNI.SelectedItem);
        }

        private void txtEsercizio_LostFocus(object sender, RoutedEventArgs e)
        {
            // Mappings depend on the fiscal year, so they are reloaded when the year field loses
            // focus.
            model.CaricaRaccordi();
        }
    }
}
