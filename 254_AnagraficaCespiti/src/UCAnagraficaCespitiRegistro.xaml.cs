/*
 * WPF user control code-behind for the register screen, bound to AnagraficaCespitiVVM. It focuses
 * txtAnnoRegistro on load and sends each button to one view model call. Its exit button calls
 * EsciPageGestioneStampa.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AnagraficaCespiti.VVModel;

namespace AnagraficaCespiti
{
    /// <summary>
    /// Interaction logic for UCAnagraficaCespitiRegistro.xaml
    /// </summary>
    public partial class UCAnagraficaCespitiRegistro : UserControl
    {
        AnagraficaCespitiVVM model = null;
        public UCAnagraficaCespitiRegistro()
        {
        }
        
        public UCAnagraficaCespitiRegistro(AnagraficaCespitiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtAnnoRegistro.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneStampa();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRegistro();
        }

        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            model.SbloccoRegistro();
        }

        private void btnSuperIper_Click(object sender, RoutedEventArgs e)
        {
            model.SuperIperAmmortamenti();
        }

        /// <summary>
        /// The right mouse button handler calls ClcSuperIperAmmortamenti, which is a different
        /// method from the SuperIperAmmortamenti call made by btnSuperIper_Click.
        /// </summary>
        private void btnSuper_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.ClcSuperIperAmmortamenti();
        }
    }
}
