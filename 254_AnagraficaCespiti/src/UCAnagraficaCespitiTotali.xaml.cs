/*
 * WPF user control code-behind that only loads its XAML and sets the given AnagraficaCespitiVVM as
 * its data context. It has no handlers of its own and does not register itself on the view model.
 */
using System.Windows;
using System.Windows.Controls;
using AnagraficaCespiti.VVModel;

namespace AnagraficaCespiti
{
    /// <summary>
    /// Interaction logic for UCAnagraficaCespitiTotali.xaml
    /// </summary>
    public partial class UCAnagraficaCespitiTotali : UserControl
    {
        AnagraficaCespitiVVM model = null;
        public UCAnagraficaCespitiTotali()
        {
        }
        
        public UCAnagraficaCespitiTotali(AnagraficaCespitiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
