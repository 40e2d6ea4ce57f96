/*
 * Edits rows of the ST2 list through the shared view-model. Double-clicking a row makes it the
 * current row and sets the shared ModificaST flag. The button applies that row's payment date
 * through CambiaDate with the "ST2" tag, then clears the current row and the flag. Both handlers
 * dereference model, so the host must assign the property first.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {
        #region dati
        public DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Read-only access to the tofocus text box for hosting code.
        /// </summary>
        public Controlli.TextBox ToFocus { get => tofocus; }
        #endregion

        #region inizializzazione
        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST2()
        {
            InitializeComponent();
        }
        #endregion

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lv = sender as Controlli.ListView;
            // A missing selection or an item of another type yields null here and clears the
            // current row.
            model.RigoST2Corrente = lv.SelectedItem as Quadrost2;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Does nothing without a current row or payment date; the row and ModificaST stay as
            // they are.
            if (model.RigoST2Corrente == null ||
                !model.RigoST2Corrente.DataVersamento.HasValue)
                return;
            model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value, "ST2");
            // Reset after CambiaDate, which needs the date taken from this row.
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }
    }
}
