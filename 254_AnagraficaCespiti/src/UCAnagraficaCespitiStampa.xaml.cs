/*
 * WPF user control code-behind for the print screen, bound to AnagraficaCespitiVVM. It focuses
 * txtAnnoAcquisto on load and prints through ElencoStampa. It exits through
 * EsciPageGestioneStampa, the same exit call the register control uses.
 */
using System.Windows;
using System.Windows.Controls;
using AnagraficaCespiti.VVModel;

namespace AnagraficaCespiti
{
    /// <summary>
    /// Interaction logic for UCAnagraficaCespitiStampa.xaml
    /// </summary>
    public partial class UCAnagraficaCespitiStampa : UserControl
    {
        AnagraficaCespitiVVM model = null;
        public UCAnagraficaCespitiStampa()
        {
        }
        
        public UCAnagraficaCespitiStampa(AnagraficaCespitiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set in Loaded because an element must be in the visual tree before it can
            // take keyboard focus.
            txtAnnoAcquisto.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneStampa();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoStampa();
        }

    }
}
