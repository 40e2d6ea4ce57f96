/*
 * Entry panel bound to the shared TributiVVM. It puts focus on the month field when built and runs
 * the model's ControlloMeseRate whenever the search combo loses focus.
 */
using System.Windows;
using System.Windows.Controls;
using Tributi.VVModel;
using Tributi.Model;
namespace Tributi
{
    /// <summary>
    /// Logica di interazione per UCTributiGestioneInps.xaml
    /// </summary>
    public partial class UCTributiGestioneInps : UserControl
    {
        TributiVVM model = null;
        public UCTributiGestioneInps()
        {
        }
        public UCTributiGestioneInps(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = this.model;
            txtMese.Focus();
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ControlloMeseRate();
        }
    }
}
