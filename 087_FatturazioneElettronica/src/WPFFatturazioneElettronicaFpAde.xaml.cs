/*
 * Window bound to the supplied view model whose only actions are closing and printing the check
 * result through StampaControllo.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Windows.Threading;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaFpAde.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaFpAde : Window
    {
        /// <summary>
        /// Only the constructor that takes a model assigns this field; the parameterless
        /// constructor leaves it null.
        /// </summary>
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaFpAde()
        {

        }

        public WPFFatturazioneElettronicaFpAde(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            WindowStartupLocation = WindowStartupLocation.CenterOwner;

        }


        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Stampa(object sender, RoutedEventArgs e)
        {
            // Printing leaves the window open; only OK closes it.
            model.StampaControllo();
        }

    }
}
