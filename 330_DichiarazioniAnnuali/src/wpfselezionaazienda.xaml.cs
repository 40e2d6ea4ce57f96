/*
 * Dialog for choosing one azienda from a list. The custom ShowDialog returns the chosen Tabelle,
 * or null when the user cancels.
 */
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Interaction logic for WPFSelezionaAzienda.xaml
    /// </summary>
    public partial class WPFSelezionaAzienda : Window
    {
        /// <summary>
        /// Skips InitializeComponent, so lstaziende is never created and this instance cannot show
        /// the list.
        /// </summary>
        public WPFSelezionaAzienda()
        {
        }
        public WPFSelezionaAzienda(ObservableCollection<Tabelle> aziende)
        {
            InitializeComponent();
            lstaziende.ItemsSource = aziende;
        }
        Tabelle aziendaimport = null;
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // SelectedItem is null when nothing is selected, so confirming without a choice
            // returns null, the same as cancel.
            aziendaimport = lstaziende.SelectedItem as Tabelle;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            aziendaimport = null;
            Close();
        }
        /// <summary>
        /// Hides Window.ShowDialog and blocks until one of the handlers closes the window.
        /// </summary>
        public Tabelle ShowDialog()
        {
            base.ShowDialog();
            return (aziendaimport);
        }

        private void lstaziende_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            aziendaimport = lstaziende.SelectedItem as Tabelle;
            Close();
        }
    }
}
