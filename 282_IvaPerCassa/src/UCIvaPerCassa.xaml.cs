/*
 * Provides the code-behind of the control that shows the shared view model. Visualizza asks the
 * view model to load the open documents, and Esci closes the page registered as "IvaPerCassa".
 */
using System.Windows;
using System.Windows.Controls;

namespace IvaPerCassa
{
    /// <summary>
    /// Logica di interazione per UCIvaPerCassa.xaml
    /// </summary>
    public partial class UCIvaPerCassa : UserControl
    {
        VVModel.IvaPerCassaVVM model = null;


        public UCIvaPerCassa( VVModel.IvaPerCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            // All bindings in the XAML resolve against this view model, the same instance that
            // Page1 holds.
            this.DataContext = model;

        }


        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("IvaPerCassa");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiPartite();

        }

    }
}
