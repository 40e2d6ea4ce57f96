/*
 * WPF user control code-behind that binds to the shared AnagraficaCespitiVVM and registers itself
 * on it as UCACFO. The Checked and Unchecked events of cboManuale both make the same FondoManuale
 * call.
 */
using System.Windows;
using System.Windows.Controls;
using AnagraficaCespiti.VVModel;

namespace AnagraficaCespiti
{
    /// <summary>
    /// Interaction logic for UCAnagraficaCespitiMovimentiFOFA.xaml
    /// </summary>
    public partial class UCAnagraficaCespitiMovimentiFOFA : UserControl
    {
        AnagraficaCespitiVVM model = null;
        public UCAnagraficaCespitiMovimentiFOFA()
        {
        }
        
        public UCAnagraficaCespitiMovimentiFOFA(AnagraficaCespitiVVM model)
        {
            // InitializeComponent runs first so that the XAML elements exist before the data
            // context is set.
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCACFO = this;
        }

        private void cboManuale_Checked(object sender, RoutedEventArgs e)
        {
            model.FondoManuale();
        }

        private void cboManuale_Unchecked(object sender, RoutedEventArgs e)
        {
            model.FondoManuale();
        }
    }
}
