/*
 * Code-behind for the supplier version of the net price list view, bound to the shared
 * PrezziNettiVVM and registered on it as UCPNF. Unlike the client view, editing starts as soon as
 * a list or period row is selected, not on double-click.
 */
using Controlli;
using Libreria;
using PrezziNetti.Model;
using PrezziNetti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace PrezziNetti
{
    /// <summary>
    /// Logica di interazione per UCPrezziNettiFornitori.xaml
    /// </summary>
    public partial class UCPrezziNettiFornitori : UserControl
    {
        PrezziNettiVVM model = null;

        /// <summary>
        /// Registers itself as UCPNF on the shared model, which is also bridator DataContext.
        /// </summary>
        public UCPrezziNettiFornitori(PrezziNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCPNF = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void lstElencoFornitori_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged also fires when the selection is cleared, so a null item returns
            // here instead of asking the model to edit nothing.
            if (lstElencoFornitori.SelectedItem == null) return;
            model.Modifica((((Listininetti)lstElencoFornitori.SelectedItem).Clone() as Listininetti).Id);
        }

        private void lstElencoFornitoriPeriodi_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (lstElencoFornitoriPeriodi.SelectedItem == null) return;
            model.ModificaPeriodo((((Prezzinettiperiodi)lstElencoFornitoriPeriodi.SelectedItem).Clone() as Prezzinettiperiodi).Id);
        }
    }
}
