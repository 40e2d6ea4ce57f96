/*
 * Edits rows of the ST list through the shared view-model. Double-clicking a row makes it the
 * current row and sets ModificaST. The button then applies that row's payment date through
 * CambiaDate with the "ST" tag, clears the current row and resets the flag. Both handlers
 * dereference model, so the host must assign the property first.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        #region dati
        public DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Read-only access to the tofocus text box for hosting code.
        /// </summary>
        public Controlli.TextBox ToFocus { get => tofocus; }
        #endregion

        #region inizializzazione
        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST()
        {
            InitializeComponent();
        }
        #endregion

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lv = sender as Controlli.ListView;
            // If nothing is selected or the item is not a Quadrost, the as cast yields null, which
            // clears the current row.
            model.RigoSTCorrente = lv.SelectedItem as Model.Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Does nothing when no row is current or the row has no payment date, leaving edit
            // mode on.
            if (model.RigoSTCorrente == null || 
                !model.RigoSTCorrente.DataVersamento.HasValue)
                return;
            model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
            // Cleared only after CambiaDate, because the date is read from this row.
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
