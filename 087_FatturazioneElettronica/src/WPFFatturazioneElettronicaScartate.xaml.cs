using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Windows.Threading;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaScartate.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaScartate : Window
    {
        private FatturazioneElettronicaVVM model;

        /// <summary>
        /// Rejected-invoice list, bound to the shared model; unlike bridator siblings it sets no startup
        /// location, so it uses the WPF default.
        /// </summary>
        public WPFFatturazioneElettronicaScartate(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }


        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
