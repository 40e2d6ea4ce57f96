/*
 * Code-behind for a WPF control that records the selected Dettagliosx row in the view model and,
 * from a routed event, asks the model to recompute the SX totals.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Main;
using System.Windows;
using System.Windows.Controls;


namespace DichiarazioniAnnuali.Anno2024
{
    /// <summary>
    /// Logica di interazione per UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus { get { return tofocus; } }
        public UCQuadroSX(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroSX()
        {
            InitializeComponent();
        }

        private void ricalcolatotali(object sender, RoutedEventArgs e)
        {
            model.RicalcolaTotaliSX();
        }
      

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged also fires when the selection is cleared. In that case
            // RigoSXCorrente is set to null, yet ModificaST is still set to true.
            Controlli.ListView list = sender as Controlli.ListView;
            model.RigoSXCorrente = list.SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }
    }

}
