/*
 * Edits the yearly data and fees of one unit through the shared CondominiVVM, which is set as
 * DataContext so the XAML binds to it. Each handler checks the model's current state before
 * calling it: the year filter runs only for a nonzero year, update and delete need a current
 * yearly record, and a fee is opened from the row that was double-clicked. Exit goes through
 * InfoPage.EsciPage with the model's ListaUC stack rather than through MenuIniziale.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Condomini.VVModel;
using Condomini.Model;

namespace Condomini
{
    /// <summary>
    /// The yearly data and the fees of one unit, year by year.
    /// </summary>
    public partial class UCCondominiDatiContabili : UserControl
    {
        CondominiVVM model = null;

        public UCCondominiDatiContabili(CondominiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void txtAnno_LostFocus(object sender, RoutedEventArgs e)
        {
            // A year of 0 skips the filter and leaves the list as it is.
            if (model.AnnoCorrente != 0)
                model.FiltraDatiAnno();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // A year has one record of data: a new one only where the year has none.
            if (model.DatiAnnualiCorrente == null)
                model.AggiungiDatiAnnuali();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            if (model.DatiAnnualiCorrente != null)
                model.AggiornaDatiAnnuali();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.DatiAnnualiCorrente != null)
                model.CancellaDatiAnnuali();
        }

        private void btnNuovaQuota_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiQuotaCondomino();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            model.ModificaQuotaCondomino((Condominiquotecondomini)listView1.SelectedItem);
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }
    }
}
