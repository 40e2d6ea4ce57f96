/*
 * Edits ST2 rows through the shared DichiarazioniAnnualiVVM held in the model property, which the
 * host must assign before any handler runs. A list double-click makes the selected row current and
 * sets ModificaST. The button then passes that row's DataVersamento to CambiaDate with the "ST2"
 * tag, and afterwards clears the current row and ModificaST.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {
        /// <summary>
        /// quadro ST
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
        public UCQuadroST2(VVModel.DichiarazioniAnnualiVVM model)
        {
            
        }

        public UCQuadroST2()
        {
            this.InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView listview = sender as Controlli.ListView;
            // A selected item that is not a Quadrost2 becomes null here, and the button handler
            // then ignores it.
            model.RigoST2Corrente = (listview.SelectedItem as Quadrost2);
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Returns without changes, leaving edit mode on, when no row is current or the row has
            // no payment date.
            if (model.RigoST2Corrente == null || !model.RigoST2Corrente.DataVersamento.HasValue) 
                return;
            model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value, "ST2");
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }
    }
}
