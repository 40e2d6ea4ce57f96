/*
 * WPF code-behind for the file generation form. It binds the form to the shared UniemensVVM and
 * puts focus on the presentation office field once loaded.
 */
using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensGeneraFile.xaml
    /// </summary>
    public partial class UCUniemensGeneraFile : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensGeneraFile()
        {
            this.InitializeComponent();
            
        }

        public UCUniemensGeneraFile(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Focus is set in Loaded because the element cannot take focus before it is part of
            // the visual tree.
            this.txtSedePresentazione.Focus();
        }
    }
}
