/*
 * Handles the SX section through the shared DichiarazioniAnnualiVVM that the host assigns to
 * model. Selecting a list row makes it the current Dettagliosx and sets ModificaST, the same flag
 * the ST2 and SV sections use. The ricalcolatotali handler asks the model to recompute the SX
 * totals.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {
        /// <summary>
        /// quadro SX
        /// </summary>
        public VVModel.DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus
        {
            get
            {
                return tofocus;
            }
        }

        /// <summary>
        /// Costruttore del quadro
        /// </summary>
        /// <param name="model"></param>
        public UCQuadroSX(VVModel.DichiarazioniAnnualiVVM model)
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
            Controlli.ListView listview = sender as Controlli.ListView;
            // When the selection is cleared, the current row is set to null, but ModificaST is
            // still set to true.
            model.RigoSXCorrente = (listview.SelectedItem as Dettagliosx);
            model.ModificaST = true;
        }
    }
}
