/*
 * Hosts the order-situation view bound to the given view model: on load it focuses the start-date
 * box, buttons print through the model or close the page by name, and the site combo keeps focus
 * when the model's check fails.
 */
using Controlli;
using Situazioneordini.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Situazioneordini
{
    /// <summary>
    /// Interaction logic for UCSituazioneordini.xaml
    /// </summary>
    public partial class UCSituazioneordini : UserControl
    {
        SituazioneordiniVVM? model= null;

        public UCSituazioneordini(SituazioneordiniVVM model)
        {
            InitializeComponent();
            this.model= model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDallaData.Focus();
        }

       

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
			InfoGlobali.ChiudiPagina("Situazioneordini");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Holding Control skips the check, so focus can leave the combo without validation.
            if (Keyboard.Modifiers == ModifierKeys.Control)
                return;

            // Marking the event handled cancels the focus change and keeps the user in the combo.
            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))
                e.Handled = true;
        }
    }
}
