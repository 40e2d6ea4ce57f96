/*
 * Code-behind for the deadlines screen. It binds to the shared HACCPVVM, registers itself as
 * model.UCHS and focuses the date field. Loading, double-click selection of a Scadenze row and
 * unloading are each handed to one model method.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using HACCP.Model;

namespace HACCP
{
    /// <summary>
    /// Logica di interazione per UCHACCPScadenze.xaml
    /// </summary>
    public partial class UCHACCPScadenze : UserControl
    {
        HACCP.VVModel.HACCPVVM model = null;
        public UCHACCPScadenze()
        {
        }
        public UCHACCPScadenze(HACCP.VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.model.UCHS = this;
            txtData.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            // Only the year of DataOdierna is passed, so the day and month typed in the date field
            // do not narrow the load.
            model.CaricaScadenze(model.DataOdierna.Year);
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The cast gives null with no selection and throws InvalidCastException for a row of
            // another type.
            model.RichiamoScadenza((Scadenze)lstScadenze.SelectedItem);
        }

        private void btnScarica_Click(object sender, RoutedEventArgs e)
        {
            // The model unloads the deadline it currently holds, normally the one recalled by
            // double-click.
            model.ScaricaScadenza();
        }
    }
}
