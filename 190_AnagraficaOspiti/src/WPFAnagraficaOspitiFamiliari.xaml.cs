/*
 * Shows the relatives data held in the caller's AnagraficaOspitiVVM by binding the window to that
 * shared model. The only action is closing.
 */
using AnagraficaOspiti.VVModel;
using Controlli;
using Main;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Interaction logic for WPFAnagraficaOspitiFamiliari.xaml
    /// </summary>
    public partial class WPFAnagraficaOspitiFamiliari : Window
    {
        AnagraficaOspitiVVM model;

        /// <summary>
        /// CenterOwner centres the window on its owner only if the caller assigns Owner before
        /// showing it.
        /// </summary>
        public WPFAnagraficaOspitiFamiliari(AnagraficaOspitiVVM model)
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
