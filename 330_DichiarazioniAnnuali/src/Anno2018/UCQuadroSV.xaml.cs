/*
 * Edits rows of the SV list through the shared view-model. Double-clicking a row makes it the
 * current row and sets ModificaST, the same flag the ST controls use. The button applies that
 * row's payment date through CambiaDate with the "SV" tag, then clears the current row and the
 * flag. The host must assign model before either handler runs.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {
        #region dati
        public DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Read-only access to the tofocus text box for hosting code.
        /// </summary>
        public Controlli.TextBox ToFocus { get => tofocus; }
        #endregion

        #region inizializzazione
        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroSV()
        {
            InitializeComponent();
        }
        #endregion

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lv = sender as Controlli.ListView;
            // A missing selection or an item of another type yields null here and clears the
            // current row.
            model.RigoSVCorrente = lv.SelectedItem as Quadrosv;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Does nothing without a current row or payment date; edit mode stays on.
            if (model.RigoSVCorrente == null ||
                !model.RigoSVCorrente.DataVersamento.HasValue)
                return;
            model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
            // Reset after CambiaDate, which needs the date taken from this row.
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }
    }
}
