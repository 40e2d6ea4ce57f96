/*
 * Shows the registry fields of the opened condominium, bound to the shared CondominiVVM set as
 * DataContext; the exit button hands control back to the model through MenuIniziale.
 */
using System.Windows;
using System.Windows.Controls;
using Condomini.VVModel;

namespace Condomini
{
    /// <summary>
    /// The registry data of the condominium opened.
    /// </summary>
    public partial class UCCondominiAnagrafica : UserControl
    {
        CondominiVVM model = null;

        public UCCondominiAnagrafica(CondominiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.MenuIniziale();
        }
    }
}
