/*
 * Hosts a form bound to a view model passed in by the caller: the constructor binds the model and
 * gives its Cra part to the embedded Cra control, while the handlers send printing, closing, site
 * checks and deposit choice on to the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Statistichemensili
{
    /// <summary>
    /// Interaction logic for ucStatistichemensili.xaml
    /// </summary>
    public partial class UCStatistichemensili : UserControl
    {
        private Statistichemensili.VVModel.StatistichemensiliVVM model = null;

        public UCStatistichemensili(Statistichemensili.VVModel.StatistichemensiliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The Cra control gets the model's Cra member as its own data context, and
            // AggiornaDataContext is called only once that context is set.
            this.Cra.DataContext = this.model.Cra;
            Cra.AggiornaDataContext();
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            chkFatturato.Visibility = Visibility.Hidden;
            // The checkbox stays hidden unless the license code equals this value or debug mode is
            // on.
            if (Libreria.InfoGlobali.LicenzaUso == "176" || Libreria.InfoGlobali.ModalitaDebug ) chkFatturato.Visibility = Visibility.Visible;
            txtEsercizio.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Statistichemensili");
        }
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {            
            model.Stampa();            
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Alt) return;  //non fa il controllo se è stato premuto ALT
            // A failed check on the current contract and site filters marks the event handled,
            // which keeps focus in the combo box.
            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T")) e.Handled = true;
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            // Copies the deposit and register chosen in the search box into the item search, so
            // bridator lookups use them.
            model.Cra.IdDeposito = model.StampaIdDeposito;
            model.Cra.Sezionale = model.StampaSezionale;
        }
    }
}
