/*
 * Binds the list control to the shared view model and forwards each button, focus and double-click
 * event to a model method, so the supplier discount work happens in the model.
 */
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

using Controlli;
using Libreria;
using GestioneAnagrafica;
using ScontiFornitore.VVModel;

namespace ScontiFornitore
{
    /// <summary>
    /// Interaction logic for UCScontiFornitore.xaml
    /// </summary>
    public partial class UCScontiFornitore : UserControl
    {
        ScontiFornitoreVVM model = null;

        public UCScontiFornitore(ScontiFornitoreVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            // Registers this control on the model, so the model holds a reference to it.
            model.UCFS = this;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page by the name given here.
            InfoGlobali.ChiudiPagina("ScontiFornitore");
            
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
           model.Stampa();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiSconto();
        }

        /// <summary>
        /// The preview event runs before focus actually leaves the combo, on every focus loss, even
        /// when the choice is unchanged.
        /// </summary>
        private void cbofornitore_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.ScegliFornitore();
        }

        private void lstSconti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no row selected does nothing.
            if (lstSconti.SelectedItem != null)
                model.ModificaSconto(lstSconti.SelectedItem);
        }
    }
}
