/*
 * Edit control for one advance. It is bound to the same view model as the list, so it edits
 * ItemCorrente in place. When it loads, the employee combo box gets focus; exit passes control
 * back to the model, which reloads the list and returns to it.
 */
using AccontiCedolini.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace AccontiCedolini
{
    /// <summary>
    /// Logica di interazione per UCAccontiCedoliniGestione.xaml
    /// </summary>
    public partial class UCAccontiCedoliniGestione : UserControl
    {
        AccontiCedoliniVVM model=null;

      public UCAccontiCedoliniGestione(){}

        public UCAccontiCedoliniGestione(AccontiCedoliniVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbDipendente.Focus();

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {

            model.EsciPageGestione();
        }
    }
}
