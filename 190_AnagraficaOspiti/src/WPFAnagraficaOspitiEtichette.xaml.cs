/*
 * Label-printing screen bound to the caller's shared AnagraficaOspitiVVM. Carica asks the model to
 * load the labels and keeps the window open. Stampa prints through the model and then closes the
 * window.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using GestioneAnagrafica;
using Main;
using AnagraficaOspiti.VVModel;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Interaction logic for WPFAnagraficaOspitiEtichette.xaml
    /// </summary>
    public partial class WPFAnagraficaOspitiEtichette : Window
    {
        AnagraficaOspitiVVM model;
        public WPFAnagraficaOspitiEtichette(AnagraficaOspitiVVM model)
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

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            // Printing runs before Close, so the window stays open until StampaEtichette returns.
            model.StampaEtichette();
            this.Close();
        }

        /// <summary>
        /// The window stays open so the loaded labels can be reviewed before printing.
        /// </summary>
        private void Carica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaEtichette();
        }
    }
}
