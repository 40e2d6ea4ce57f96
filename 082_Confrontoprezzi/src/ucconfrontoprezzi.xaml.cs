/*
 * Hosts the view built around a ConfrontoprezziVVM: on Loaded it calls CaricaSelezioniFornitori
 * and focuses txtEsercizio, btnStampa calls Stampa on the model, and btnEsci closes the page
 * through Libreria.InfoGlobali.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace Confrontoprezzi
{
    public partial class UCConfrontoprezzi : UserControl
    {
        VVModel.ConfrontoprezziVVM? model = null;

        public UCConfrontoprezzi()
        {

        }
        public UCConfrontoprezzi(VVModel.ConfrontoprezziVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The same model instance serves as DataContext, so the XAML bindings of this control
            // read and write that object.
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaSelezioniFornitori();
            txtEsercizio.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Confrontoprezzi");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }
    }
}
