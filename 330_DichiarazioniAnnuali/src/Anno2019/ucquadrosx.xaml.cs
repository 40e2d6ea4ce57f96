/*
 * Code-behind for a WPF user control that forwards UI events to the DichiarazioniAnnualiVVM held
 * in model. A routed event asks the model to recalculate the SX totals, and a list selection
 * records the selected Dettagliosx row and sets ModificaST. The handlers dereference model, so it
 * must be assigned before these events fire.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using Controlli;
using DichiarazioniAnnuali.Model;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Interaction logic for UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {

        public DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Exposes the tofocus element so callers can move keyboard focus to it.
        /// </summary>
        public Controlli.TextBox ToFocus
        {
            get { return tofocus; }
        }

        public UCQuadroSX(DichiarazioniAnnualiVVM model)
        {

        }

        public UCQuadroSX()
        {
            InitializeComponent();
        }

        private void ricalcolatotali(object sender, System.Windows.RoutedEventArgs e)
        {
            model.RicalcolaTotaliSX();
        }

       

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView lv = sender as Controlli.ListView;
            // If the selected item is not a Dettagliosx, the as-cast yields null and
            // RigoSXCorrente is cleared. ModificaST is still set to true in that case.
            model.RigoSXCorrente = lv.SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }
    }
}
