/*
 * WPF code-behind for a second file generation form. It takes the shared UniemensVVM as
 * DataContext and focuses the presentation office text box on load.
 */
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensGeneraFilePosAgri.xaml
    /// </summary>
    public partial class UCUniemensGeneraFilePosAgri : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensGeneraFilePosAgri()
        {
            this.InitializeComponent();
            
        }

        /// <summary>
        /// The parameterless constructor leaves both model and DataContext unset, so bindings only
        /// work through this overload.
        /// </summary>
        public UCUniemensGeneraFilePosAgri(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            this.txtSedePresentazione.Focus();
        }
    }
}
