/*
 * Code-behind for the 2022 ST table page, which edits rows through the shared view model: a
 * double-click on the list makes the clicked row the current ST row and turns on edit mode, and
 * the button passes that row's payment date to CambiaDate with the tag "ST", then clears the row
 * and turns edit mode off. The model property must be assigned before either handler runs.
 */
using Controlli;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Exposes the tofocus text box from the XAML so callers can move focus to it.
        /// </summary>
        public Controlli.TextBox ToFocus { get { return tofocus; } }
        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {

        }
        public UCQuadroST()
        {
            InitializeComponent();
        }
        
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView listaDicepTratt = sender as Controlli.ListView;
            // SelectedItem is null when nothing is selected, and the as cast gives null for an
            // item that is not a Quadrost; either way the current row becomes null while
            // ModificaST is still set to true.
            model.RigoSTCorrente = listaDicepTratt.SelectedItem as DichiarazioniAnnuali.Model.Quadrost;

            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // With no current row, or a row with no payment date, the handler returns at once and
            // leaves the row and ModificaST as they were.
            if (model.RigoSTCorrente == null || !model.RigoSTCorrente.DataVersamento.HasValue) return;
            // This must run before the current row is cleared, because bridator payment date is read
            // here.
            model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
            // Clearing the row and the flag together ends the edit that the double-click started.
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
