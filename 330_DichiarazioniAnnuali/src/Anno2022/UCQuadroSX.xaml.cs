/*
 * Code-behind for the 2022 SX page: one handler asks the view model to recompute the SX totals,
 * and a selection change makes the selected Dettagliosx row the current SX row and sets
 * ModificaST. The model property must be assigned before these handlers run.
 */
using Controlli;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Exposes the tofocus text box from the XAML so callers can move focus to it.
        /// </summary>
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
            // RicalcolaTotaliSX does all the totals work; this handler only forwards the event.
            model.RicalcolaTotaliSX();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView listaDicepTratt = sender as Controlli.ListView;
            // Runs on every selection change, including deselection, when SelectedItem is null;
            // the current row then becomes null, but ModificaST is still set.
            model.RigoSXCorrente = listaDicepTratt.SelectedItem as DichiarazioniAnnuali.Model.Dettagliosx;

            model.ModificaST = true;
        }
    }
}
