/*
 * Code-behind of the accounting-links panel. It binds to the shared view model and registers
 * itself on it as UCRI, so the model can reach this control. On load it names the active panel and
 * has the model build it into stackPanel1. Exit and a double-click on a link are handed to the
 * model.
 */
using Codiciiva.Model;
using Codiciiva.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Codiciiva
{
    public partial class UCCodiciivaRaccordi : UserControl
    {
        private CodiciivaVVM model = null;

        public UCCodiciivaRaccordi(CodiciivaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            model.UCRI = this;
        }

        public UCCodiciivaRaccordi()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Raccordi contabili";
            model.CreaPannelloCodiciiva(this.stackPanel1);
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstRaccordi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With no row selected, the cast yields null, and that null goes to ModificaRaccordo.
            model.ModificaRaccordo((Raccordoredditi)lstRaccordi.SelectedItem);
        }
    }
}
