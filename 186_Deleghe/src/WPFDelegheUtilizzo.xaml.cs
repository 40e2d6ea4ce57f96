using Deleghe.Model;
using Deleghe.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Deleghe
{
    /// <summary>
    /// Interaction logic for WPFDelegheUtilizzo.xaml
    /// </summary>
    public partial class WPFDelegheUtilizzo : Window
    {

        private DelegheVVM model;

        public WPFDelegheUtilizzo(DelegheVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;


            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        /// <summary>
        /// With no selection, OK still returns true and UtilizzoCorrente keeps bridator previous value,
        /// so the caller cannot tell a new choice from none.
        /// </summary>
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (listView1.SelectedItem != null)
                model.UtilizzoCorrente = listView1.SelectedItem as Tributiutilizzo;

            this.DialogResult = true;
        }

        /// <summary>
        /// A double click closes the dialog as confirmed, whether or not a row is selected.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
                model.UtilizzoCorrente = listView1.SelectedItem as Tributiutilizzo;

            this.DialogResult = true;
        }
    }
}
