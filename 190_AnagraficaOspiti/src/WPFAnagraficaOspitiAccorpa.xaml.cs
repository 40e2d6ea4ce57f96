/*
 * Lets the user tick which records to merge, using the caller's shared AnagraficaOspitiVVM as the
 * data context, so selections land directly in ListaAnagraficaAccorpabili. OK keeps the ticks and
 * Annulla clears them; neither sets a DialogResult, so what remains selected after closing is the
 * only record of the choice.
 */
using AnagraficaOspiti.VVModel;
using Controlli;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Interaction logic for WPFAnagraficaOspitiAccorpa.xaml
    /// </summary>
    public partial class WPFAnagraficaOspitiAccorpa : Window
    {
        AnagraficaOspitiVVM model;
        public WPFAnagraficaOspitiAccorpa(AnagraficaOspitiVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Clearing every Selezionato flag is the cancel. The window edits the shared list in
        /// place, so skipping this step would leave the user's ticks for the caller to act on.
        /// </summary>
        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            foreach(var x in model.ListaAnagraficaAccorpabili.Where(x=>x.Selezionato))
            {
                x.Selezionato = false;
            }

            Close();
        }
    }
}
