/*
 * Code-behind for a section screen that passes user actions to the shared view model: a routed
 * event asks it to recompute the SX totals, and a list selection makes the chosen detail row
 * current and raises the edit flag.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {
        /// <summary>
        /// Assigned from outside; the parameterless constructor never sets it.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus
        {
            get { return tofocus; }
        }

        public UCQuadroSX(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroSX()
        {
            this.InitializeComponent();
        }

        private void ricalcolatotali(object sender, RoutedEventArgs e)
        {
            model.RicalcolaTotaliSX();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView lista = sender as Controlli.ListView;
            // A selection that is not a Dettagliosx stores null as the current row, while the edit
            // flag is still set to true.
            model.RigoSXCorrente = lista.SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }

    }

}
