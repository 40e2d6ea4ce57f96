/*
 * Usage-entry panel bound to the shared TributiVVM. Changing the provenance combo reloads
 * CaricaAltriTributi, a text box gaining focus runs ImportoUtilizzo, and the exit button returns
 * through EsciPageGestioneUtilizzo.
 */
using System.Windows;
using System.Windows.Controls;
using Tributi.VVModel;
using Tributi.Model;
namespace Tributi
{
    /// <summary>
    /// Logica di interazione per UCTributiGestioneUtilizzi.xaml
    /// </summary>
    public partial class UCTributiGestioneUtilizzi : UserControl
    {
        TributiVVM model = null;
        public UCTributiGestioneUtilizzi()
        {
        }
        public UCTributiGestioneUtilizzi(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = this.model;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneUtilizzo();
        }

        private void cmbProvenienza_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaAltriTributi();
        }

        private void TextBox_GotFocus(object sender, RoutedEventArgs e)
        {
            // Runs on each focus gain of any box wired to this handler, so the amount is
            // recomputed every time.
            model.ImportoUtilizzo();
        }
    }
}
