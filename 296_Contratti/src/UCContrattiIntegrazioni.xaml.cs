/*
 * Code-behind for a contract's list of integrations, using the ContrattiVVM passed in as its
 * DataContext. Each load reports the control's Height and reloads the list from the model.
 * Double-clicking a row hands the selected integration to the model for editing, and the exit and
 * new buttons forward to the model.
 */
using Contratti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static Libreria.InfoGlobali;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiIntegrazioni.xaml
    /// </summary>
    public partial class UCContrattiIntegrazioni : UserControl
    {
        ContrattiVVM model = null;
        public UCContrattiIntegrazioni()
        {
        }

        public UCContrattiIntegrazioni(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CaricaIntegrazioni();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiIntegrazione();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is cast straight to Integrazioni, and a null selection passes through
            // the cast as null.
            model.ModificaIntegrazione((Contratti.Model.Integrazioni)listView1.SelectedItem);
        }
    }
}
