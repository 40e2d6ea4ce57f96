/*
 * Lets the user change the processing type through bindings on the view model. One button clears
 * the model's CedoliniTipiCambio before closing, while the other closes and leaves whatever value
 * the bound controls put there.
 */
using Model = CalcoloCedolini.Model;
using System.Windows;
using System.Windows.Controls;
using VVModel = CalcoloCedolini.VVModel;
using Controlli;
using System.Windows.Threading;
using Libreria;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for WPFCambiaTipoElaborazione.xaml
    /// </summary>
    public partial class WPFCambiaTipoElaborazione : Window
    {
        VVModel.CalcoloCedoliniVVM model;

        public WPFCambiaTipoElaborazione(VVModel.CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.CedoliniTipiCambio = null;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
