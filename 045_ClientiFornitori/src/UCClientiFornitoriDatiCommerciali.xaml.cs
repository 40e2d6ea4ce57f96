/*
 * Commercial-data page of the customer and supplier editor. It binds to the shared view model,
 * reports its height to it on load and focuses the payment terms combo. The IBAN is checked by the
 * model whenever txtIban loses focus.
 */
using System.Windows;
using System.Windows.Controls;
using ClientiFornitori.VVModel;
using Controlli;

namespace ClientiFornitori
{
    /// <summary>
    /// Interaction logic for UCClientiFornitoriDatiCommerciali.xaml
    /// </summary>
    public partial class UCClientiFornitoriDatiCommerciali : UserControl
    {
        ClientiFornitoriVVM model = null;
        /// <summary>
        /// This constructor skips InitializeComponent, so the control has no XAML content and no
        /// model.
        /// </summary>
        public UCClientiFornitoriDatiCommerciali()
        {
        }
        public UCClientiFornitoriDatiCommerciali(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            cboCondizionipagamento.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        /// <summary>
        /// The check runs on every loss of focus, including when the IBAN has not changed.
        /// </summary>
        private void txtIban_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ControlloIban();
        }
    }
}
