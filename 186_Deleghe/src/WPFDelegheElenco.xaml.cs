/*
 * Modal list dialog that shows the shared DelegheVVM through binding. Setting DialogResult to true
 * on OK closes the window and makes ShowDialog return true.
 */
using Deleghe.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Deleghe
{
    /// <summary>
    /// Interaction logic for WPFDelegheElenco.xaml
    /// </summary>
    public partial class WPFDelegheElenco : Window
    {

        private DelegheVVM model;

        public WPFDelegheElenco(DelegheVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;


            // CenterOwner centres the window on the Owner that the caller assigns.
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {

            this.DialogResult = true;
        }
    }
}
