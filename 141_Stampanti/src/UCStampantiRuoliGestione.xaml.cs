/*
 * Edit form for a single printer role that shares the caller's StampantiVVM. Focus goes to the
 * description on load, and update, delete and exit are forwarded to the model. The type combo
 * picks which of three detail grids is shown.
 */
using GestioneAnagrafica;
using Libreria;
using Stampanti.VVModel;
using System.Windows;
using System.Windows.Controls;
namespace Stampanti
{
    /// <summary>
    /// Interaction logic for UCStampantiRuoliGestione.xaml
    /// </summary>
    public partial class UCStampantiRuoliGestione : UserControl
    {
        private StampantiVVM model = null;
        /// <summary>
        /// Builds no visual tree and leaves model null; only the overload taking a StampantiVVM
        /// calls InitializeComponent.
        /// </summary>
        public UCStampantiRuoliGestione()
        {
        }
        public UCStampantiRuoliGestione(StampantiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaRuolo();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaRuolo();
        }

        private void ComboTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The type is read from model.RuoloCorrente, not from the event arguments; with no
            // current role the grids stay as they were.
            if (model.RuoloCorrente == null) return;
            if (model.RuoloCorrente.Tipo == "SCONTRINO")
            {
                // All three grids share row 3; each branch leaves exactly one visible, and Hidden
                // keeps bridator space.
                this.GrigliaScontrino.Visibility = Visibility.Visible;
                this.GrigliaNormale.Visibility = Visibility.Hidden;
                this.GrigliaApp.Visibility = Visibility.Hidden;
                // Only "SCONTRINO" is password-protected, and only when InfoGlobali.ModalitaDebug
                // is false; a dialog result other than true (false or null) calls
                // EsciPageGestione. For example, with Tipo "SCONTRINO" and the dialog closed, the
                // receipt grid is shown and the page then exits.
                if (!InfoGlobali.ModalitaDebug)
                {
                    WPFInputPassword finestraPsw = new WPFInputPassword("", "");
                    finestraPsw.ShowDialog();
                    if (finestraPsw.DialogResult == null || finestraPsw.DialogResult == false) model.EsciPageGestione();
                }
            }
            else if (model.RuoloCorrente.Tipo == "DOCAPP")
            {
                // "DOCAPP" shows the app grid with no password check.
                this.GrigliaScontrino.Visibility = Visibility.Hidden;
                this.GrigliaNormale.Visibility = Visibility.Hidden;
                this.GrigliaApp.Visibility = Visibility.Visible;
            }
            else
            {
                // Every other Tipo, null included, falls back to the normal grid.
                this.GrigliaScontrino.Visibility = Visibility.Hidden;
                this.GrigliaNormale.Visibility = Visibility.Visible;
                this.GrigliaApp.Visibility = Visibility.Hidden;
            }
        }

    }
}
