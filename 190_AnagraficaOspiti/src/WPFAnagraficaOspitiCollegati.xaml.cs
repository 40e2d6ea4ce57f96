/*
 * Shows the linked records held in the caller's AnagraficaOspitiVVM by binding the window to it.
 * The only action is closing.
 */
using AnagraficaOspiti.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Interaction logic for WPFAnagraficaOspitiCollegati.xaml
    /// </summary>
    public partial class WPFAnagraficaOspitiCollegati : Window
    {
        /// <summary>
        /// This is the same model instance the caller holds, so any binding edits made here stay
        /// visible after the window closes.
        /// </summary>
        AnagraficaOspitiVVM model;

        public WPFAnagraficaOspitiCollegati(AnagraficaOspitiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
