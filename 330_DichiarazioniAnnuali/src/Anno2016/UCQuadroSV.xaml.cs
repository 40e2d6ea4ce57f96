/*
 * Edits SV rows through the shared DichiarazioniAnnualiVVM held in the model property, which the
 * host must assign before any handler runs. A list double-click makes the selected row current and
 * sets ModificaST, the same flag the ST2 section uses. The button passes that row's DataVersamento
 * to CambiaDate with the "SV" tag, and afterwards clears the current row and the flag.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {
        /// <summary>
        /// quadro SV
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
        public UCQuadroSV(VVModel.DichiarazioniAnnualiVVM model)
        {
            
        }

        public UCQuadroSV()
        {
            this.InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView listview = sender as Controlli.ListView;
            // A selected item that is not a Quadrosv becomes null, and the button handler then
            // ignores it.
            model.RigoSVCorrente = ( listview.SelectedItem as Quadrosv);
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Returns without changes, leaving edit mode on, when no row is current or the row has
            // no payment date.
            if (model.RigoSVCorrente == null || !model.RigoSVCorrente.DataVersamento.HasValue)
                return;
            model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }
    }
}
