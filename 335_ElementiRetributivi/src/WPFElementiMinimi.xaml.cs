/*
 * Modal dialog where the user ticks merge candidates, with its DataContext set to the view model.
 * It writes nothing except the Selezionato flags. Accorpa reads those flags after ShowDialog
 * returns. OK keeps the ticks, and Annulla clears them all, which makes Accorpa stop.
 */
using System.Windows;
using System.Windows.Controls;

using ElementiRetributivi.Model;

using ElementiRetributivi.VVModel;

namespace ElementiRetributivi
{
    /// <summary>
    /// Interaction logic for WPFElementiMinimi.xaml
    /// </summary>
    public partial class WPFElementiMinimi : Window
    {

        ElementiRetributiviVVM model;

        public WPFElementiMinimi(ElementiRetributiviVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            // CenterOwner places the dialog over its owner window, if one is set.
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }
        private void OK_Click(object sender, RoutedEventArgs e)
        {

            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Every tick is cleared so that Accorpa counts zero selected and returns without
            // merging.
            foreach (var item in model.ListaElementiAccorpabili)
            {
                item.Selezionato = false;
            }
            this.Close();
        }
    }
}
