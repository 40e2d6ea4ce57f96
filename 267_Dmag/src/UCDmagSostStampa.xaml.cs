using System.Windows.Controls;

namespace Dmag
{
    /// <summary>
    /// Logica di interazione per UCDmagSostStampa.xaml
    /// </summary>
    public partial class UCDmagSostStampa : UserControl
    {
        public UCDmagSostStampa()
        {
            // No DataContext is set here, so bindings use whatever the parent element provides.
            InitializeComponent();
        }
    }
}
