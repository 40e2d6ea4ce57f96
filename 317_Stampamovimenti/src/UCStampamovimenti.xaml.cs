/*
 * Hosts the print screen. The constructor binds the control to the view-model it is handed, and
 * the buttons and the site box's focus check all call into that model. On load, two extra buttons
 * stay visible only for three listed license codes or in debug mode, and focus goes to the
 * start-date box.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Stampamovimenti
{
    /// <summary>
    /// Logica di interazione per UCStampamovimenti.xaml
    /// </summary>
    public partial class UCStampamovimenti : UserControl
    {
        private VVModel.StampamovimentiVVM model = null;
        public UCStampamovimenti(VVModel.StampamovimentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (Libreria.InfoGlobali.LicenzaUso != "176" && Libreria.InfoGlobali.LicenzaUso != "253" && Libreria.InfoGlobali.LicenzaUso != "858" && !Libreria.InfoGlobali.ModalitaDebug)
            {
                btnBrironia.Visibility = Visibility.Collapsed;
                btnBrateRo.Visibility = Visibility.Collapsed;
            }
            txtDallaData.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Stampamovimenti");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {

            // Holding Alt lets focus leave without the check. Otherwise, when the model rejects
            // the contract and site filter pair, marking the event handled keeps focus in the
            // combo box.
            if (Keyboard.Modifiers == ModifierKeys.Alt)
            return;

            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))

            {
                e.Handled = true;
            }
        }

        private void btnBrironia_Click(object sender, RoutedEventArgs e)
        {
            model.Sutter();
        }

        private void btnBrateRo_Click(object sender, RoutedEventArgs e)
        {
            model.Ecolab();
        }
    }

}
