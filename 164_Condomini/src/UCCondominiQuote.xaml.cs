/*
 * Lists and edits the fee types of the opened condominium through the shared CondominiVVM set as
 * DataContext. Double-click opens the clicked row, the new button starts an entry and focuses its
 * code box, and update and delete run only while QuotaCorrente is set.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Condomini.VVModel;
using Condomini.Model;

namespace Condomini
{
    /// <summary>
    /// The fee types of the condominium opened.
    /// </summary>
    public partial class UCCondominiQuote : UserControl
    {
        CondominiVVM model = null;

        public UCCondominiQuote(CondominiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.MenuIniziale();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            model.ModificaQuote((Condominiquote)listView1.SelectedItem);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiQuote();
            // Focus moves to txtCodice so that the new entry can be typed at once.
            txtCodice.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            if (model.QuotaCorrente != null)
                model.AggiornaQuote();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.QuotaCorrente != null)
                model.CancellaQuote();
        }
    }
}
