/*
 * Counters window bound to the supplied view model. When the year record flags XML-only mode, the
 * constructor hides three text fields and a label. OK closes the window.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using FatturazioneElettronica.VVModel;
using System.Windows.Threading;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaContatori.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaContatori : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaContatori()
        {

        }

        public WPFFatturazioneElettronicaContatori(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            WindowStartupLocation = System.Windows.WindowStartupLocation.CenterOwner;

            // The is-true pattern matches only a true value, so false leaves the controls visible,
            // and so does null if the flag is nullable; Hidden keeps the controls' layout space
            // instead of collapsing it.
            if (model.FEAnno.swSoloXml is true)
            {
                txtDA.Visibility = Visibility.Hidden;
                txtDR.Visibility = Visibility.Hidden;
                txtDU.Visibility = Visibility.Hidden;
                lblEvbetec.Visibility = Visibility.Hidden;
            }
        }


        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
