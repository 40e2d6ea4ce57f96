/*
 * Dialog for choosing the month range of earlier employment progressives on the shared view model.
 * It closes with DialogResult true only when the range is in order.
 */
using System.Windows;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFRapportiPrecedenti.xaml
    /// </summary>
    public partial class WPFRapportiPrecedenti : Window
    {
        private RapportiLavoro.VVModel.RapportiLavoroVVM model;

        public WPFRapportiPrecedenti(RapportiLavoro.VVModel.RapportiLavoroVVM model)
        {
            InitializeComponent();            
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        /// <summary>
        /// Ok
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // An end month earlier than the start month shows a message and leaves the dialog open
            // with no result set, so the user can correct the range. Equal months are accepted.
            if (model.MeseFineProgressivi < model.MeseInizioProgressivi)
                MessageBox.Show("Mese fine filtri minore di mese inizio filtri", Libreria.InfoGlobali.TitoloMessaggio);
            else
            {
                this.DialogResult = true;
                this.Close();
            }
        }
        /// <summary>
        /// Annulla
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Cancel makes ShowDialog return false, whatever range was entered.
            this.DialogResult = false;
            this.Close();
        }
    }
}
