/*
 * Main control of the page: it takes the shared view model as its DataContext and hands each user
 * action to it. These actions include toggling the PDF and email options, printing the document
 * list, exiting the page, and loading data on a right-click of the print button. The model also
 * keeps a reference back to this control.
 */
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows;
using System.Runtime.CompilerServices;
using Stampadocumenti.VVModel;
using Stampadocumenti.DataAccess;
using Libreria;


namespace Stampadocumenti
{
    /// <summary>
    /// Logica di interazione per UCStampadocumenti.xaml
    /// </summary>
    public partial class UCStampadocumenti : UserControl
    {
        private VVModel.StampadocumentiVVM model = null;
        public UCStampadocumenti()
        {

        }
        public UCStampadocumenti(VVModel.StampadocumentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers this control on the model, so the model can reach it.
            model.UCSD = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Both output options start disabled on every load.
            model.AttivaPdf(false);
            model.AttivaEmail(false);

            this.cboDocmag.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Stampadocumenti");
        }

        private void btnStampa_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.CaricaDatidx();
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Holding Control lets the user leave the site box without the check.
            if (Keyboard.Modifiers == ModifierKeys.Control) return;
            // Marking a preview lost-focus event as handled cancels the focus change, so focus
            // stays here until ctrCantiere accepts the contract and site filters.
            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T")) e.Handled = true;
        }

        private void cbxPdf_Checked(object sender, RoutedEventArgs e)
        {
            model.AttivaPdf(true);
        }

        private void cbxPdf_Unchecked(object sender, RoutedEventArgs e)
        {
            model.AttivaPdf(false);
        }

        private void cbxEmail_Checked(object sender, RoutedEventArgs e)
        {
            model.AttivaEmail(true);
        }

        private void cbxEmail_Unchecked(object sender, RoutedEventArgs e)
        {
            model.AttivaEmail(false);
        }

        private void btnElencoDocumenti_Click(object sender, RoutedEventArgs e)
        {
            model.StampaElencoDocumenti();
        }

    }
}
