/*
 * Code-behind for the 2022 SV table page: a double-click on the list makes the clicked Quadrosv
 * row the current SV row and turns on edit mode, and the button passes that row's payment date to
 * CambiaDate with the tag "SV", then clears the row and turns edit mode off. The model property
 * must be assigned before either handler runs.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using DichiarazioniAnnuali.VVModel.Utilita;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {
        
        public DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Exposes the tofocus text box from the XAML so callers can move focus to it.
        /// </summary>
        public Controlli.TextBox ToFocus { get { return tofocus; } }
        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {

        }
        public UCQuadroSV()
        {
            InitializeComponent();
        }
        
        
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView listaDicepTratt = sender as Controlli.ListView;
            // A null selection, or an item that is not a Quadrosv, leaves the current row null
            // while ModificaST still becomes true.
            model.RigoSVCorrente = listaDicepTratt.SelectedItem as Quadrosv;

            // Edit mode here uses ModificaST, the same flag that the ST and ST2 pages set.
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // With no current row or no payment date the handler returns at once and changes
            // nothing.
            if (model.RigoSVCorrente == null || !model.RigoSVCorrente.DataVersamento.HasValue) return;
            // This must run before the current row is cleared, because bridator payment date is read
            // here.
            model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
            // Clearing the row and the shared flag together ends the edit that the double-click
            // started.
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }
       
    }
}
