/*
 * Works on SX detail rows through the shared view-model: one handler asks the model to recompute
 * the SX totals, and any selection change makes the selected row current and sets ModificaST. The
 * host must assign model before these handlers run.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {
        #region dati
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus { get => tofocus; }

        #endregion

        #region inizializzazione
        public UCQuadroSX(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroSX()
        {
            InitializeComponent();
        }
        #endregion

        private void ricalcolatotali(object sender, RoutedEventArgs e)
        {
            // The totals are recomputed entirely by the view-model; this handler only forwards the
            // event.
            model.RicalcolaTotaliSX();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView lv = sender as Controlli.ListView;
            // Runs on every selection change, not only on double-click. A cleared selection sets
            // the current row to null but still sets ModificaST to true.
            model.RigoSXCorrente = lv.SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }
    }
}
