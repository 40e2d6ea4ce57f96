/*
 * WPF user control code-behind that loads its XAML, binds it to the given AnagraficaCespitiVVM and
 * registers itself on that view model as UCACPE; it has no event handlers.
 */
using System.Windows;
using System.Windows.Controls;
using AnagraficaCespiti.VVModel;

namespace AnagraficaCespiti
{
    /// <summary>
    /// Interaction logic for UCAnagraficaCespitiMovimentiPE.xaml
    /// </summary>
    public partial class UCAnagraficaCespitiMovimentiPE : UserControl
    {
        AnagraficaCespitiVVM model = null;
        public UCAnagraficaCespitiMovimentiPE()
        {
        }
        
        public UCAnagraficaCespitiMovimentiPE(AnagraficaCespitiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCACPE = this;
        }
    }
}
