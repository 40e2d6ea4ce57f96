/*
 * Modal picker for a Tributi row that writes into the shared DelegheVVM. Highlighting a row copies
 * its Importo into ImportoUtilizzo at once. OK or a double-click also stores the row as
 * TributoCorrente and closes the window with a true DialogResult.
 */
using Deleghe.Model;
using Deleghe.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Deleghe
{
    /// <summary>
    /// Interaction logic for WPFDelegheTributo.xaml
    /// </summary>
    public partial class WPFDelegheTributo : Window
    {

        private DelegheVVM model;

        public WPFDelegheTributo(DelegheVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;


            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        /// <summary>
        /// With nothing selected, OK still returns true and TributoCorrente keeps bridator previous
        /// value.
        /// </summary>
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (listView1.SelectedItem != null)
                model.TributoCorrente = listView1.SelectedItem as Deleghe.Model.Tributi;

            this.DialogResult = true;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with nothing selected still closes the window with true, and
            // TributoCorrente stays unchanged.
            if (listView1.SelectedItem != null)
                model.TributoCorrente = listView1.SelectedItem as Deleghe.Model.Tributi;

            this.DialogResult = true;
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                Deleghe.Model.Tributi tributo = listView1.SelectedItem as Deleghe.Model.Tributi;

                // This write happens on every selection change, so after the window closes
                // ImportoUtilizzo already holds the amount of the last highlighted row, even if OK
                // was never pressed.
                model.ImportoUtilizzo = tributo.Importo;
            }
        }
    }
}
