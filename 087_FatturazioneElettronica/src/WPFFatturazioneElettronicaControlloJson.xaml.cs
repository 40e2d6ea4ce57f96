/*
 * Runs the model's JSON check as soon as the window loads, after the constructor hands the model a
 * reference to this window through Wfj; the exit button closes the window.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Windows.Threading;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaControlloJson.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaControlloJson : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaControlloJson(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            model.Wfj = this;

        }

        private void Esci(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // The exit button is disabled before the check starts; nothing in this class enables
            // it again.
            btnEsci.IsEnabled = false;

            model.ControlloJson();
        }
    }
}
