/*
 * Main Intrastat screen: the control takes the IntrastatVVM it is given and uses it as
 * DataContext. Each button, list double-click and combo change goes straight to a model method,
 * and the control keeps only small guards itself. The constructor also stores the control in
 * model.UCI, so the model can reach this view. A company change first writes the chosen company
 * into InfoGlobali and then calls ImpostaAzienda. Closing refreshes the main window's pages when
 * swRichiamoEsterno is set, then closes the page registered as "Intrastat".
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Intrastat.VVModel;
using Libreria;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastat.xaml
    /// </summary>
    public partial class UCIntrastat : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastat(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCI = this;
        }

        #region Events

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The pages are refreshed before the close, and only when the model reports
            // swRichiamoEsterno; otherwise the page just closes.
            if (model.swRichiamoEsterno) Main.MainWindow.RefreshPages();
            InfoGlobali.ChiudiPagina("Intrastat");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtPeriodo.Focus();
        }

        private void btnNomenclatura_Click(object sender, RoutedEventArgs e)
        {
            model.Nomenclature();
        }

        private void btnCPA2008_Click(object sender, RoutedEventArgs e)
        {
            model.CPA2008();
        }

        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // The global company id and name are set before ImpostaAzienda runs, so both are
            // already current when the model reacts; the id is cast to short for InfoGlobali.
            InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            model.ImpostaAzienda();
        }

        private void cmbAttivita_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Holding Shift while the activity changes skips SceltaAttivita, so the selection
            // moves without reloading bridator dependent data.
            if (System.Windows.Input.Keyboard.Modifiers == ModifierKeys.Shift) return;
            model.SceltaAttivita();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiIntrastat();
        }

        private void lsIntrastat_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is passed without a check, so Modifica can receive null when the
            // double-click lands on no row.
            model.Modifica(lsIntrastat.SelectedItem);
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.StampaElencoIntra();
        }


        private void ComboBox_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // Until a ModelloCorrente is chosen, changes in this combo do nothing.
            if (model.ModelloCorrente != null) model.CtrListaOperazioni();
        }
        #endregion

    }
}
