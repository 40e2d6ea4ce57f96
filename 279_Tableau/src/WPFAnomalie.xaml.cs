/*
 * Shows the anomalous charges from a TableauVVM model in a list whose selection column and delete
 * button start hidden. Clicking the unlock element, after a password check outside debug mode,
 * widens the "Sel." column and shows the delete button. Confirming the delete calls
 * CancellaAddebitiAnomalie on the model and closes the window.
 */
using System.Windows;
using System.Windows.Controls;
using System.Linq;
using System.Windows.Input;
using Tableau.VVModel;

namespace Tableau
{
    /// <summary>
    /// Logica di interazione per WPFAnomalie.xaml
    /// </summary>
    public partial class WPFAnomalie : Window
    {
        public TableauVVM model { get; set; }

        public WPFAnomalie(TableauVVM model)
        {
            this.model = model;
            this.DataContext = this.model;
            InitializeComponent();
            // Finds the GridView column headed "Sel." and gives it zero width, so rows can't be
            // selected until the delete mode is unlocked.
            GridView gridView = lstaddebiti.View as GridView;
            GridViewColumn gvcChannel = new GridViewColumn();
            gvcChannel = gridView.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Sel.");
            gvcChannel.Width = 0;

            btnCancella.Visibility = Visibility.Collapsed;
        }

        private void btnAttivatasto_Click(object sender, MouseButtonEventArgs e)
        {
            // In debug mode the password prompt is skipped entirely. Otherwise a DialogResult of
            // false, or null from closing the dialog, leaves the window locked.
            if(!Libreria.InfoGlobali.ModalitaDebug)
            {
                GestioneAnagrafica.WPFInputPassword passwordIserita = new GestioneAnagrafica.WPFInputPassword("", "DATACASSA");
                passwordIserita.ShowDialog();
                if (passwordIserita.DialogResult == null || passwordIserita.DialogResult == false) return;
            }
            GridView gridView = lstaddebiti.View as GridView;
            GridViewColumn gvcChannel = new GridViewColumn();
            gvcChannel = gridView.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Sel.");
            // A width of 30 makes the selection column visible again.
            gvcChannel.Width = 30;
            btnCancella.Visibility = Visibility.Visible;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // No is the default answer, so pressing Enter does not delete.
            if(MessageBox.Show("Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No)==MessageBoxResult.Yes)
            {
                model.CancellaAddebitiAnomalie();
                this.Close();
            }
        }
    }
}
