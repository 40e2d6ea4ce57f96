/*
 * Window that runs the attachment update in the model as soon as it loads. It stores itself in
 * model.Wfa, so the model holds a reference to it.
 */
using System.Windows;
using System.Windows.Controls;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaAggiornaAllegati.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaAggiornaAllegati : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaAggiornaAllegati(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.Wfa = this;
        }

        private void Esci(object sender, RoutedEventArgs e)
        {
            Close();

        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // The exit button is disabled before the update starts; nothing in this class enables
            // it again.
            btnEsci.IsEnabled = false;
            model.AggiornaAllegati();
        }

    }

}
