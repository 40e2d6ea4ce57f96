/*
 * Code-behind of the promotions list control. It takes the shared view model as its data context
 * and forwards its button and double-click events to it, while print hands the promotion list to a
 * report dialog.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;

namespace Promozioni
{
    /// <summary>
    /// Logica di interazione per UCPromozioni.xaml
    /// </summary>
    public partial class UCPromozioni : UserControl
    {
        private Promozioni.VVModel.PromozioniVVM model = null;

        // passare il modello
        public UCPromozioni(Promozioni.VVModel.PromozioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Promozioni");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The report gets the whole ListaPromozioni collection, not the filtered view, since
            // the text filter only acts on the collection's default view.
            Main.ElsatixRepo repo = new Main.ElsatixRepo(model.ListaPromozioni, "Promozioni.rdlc");
            repo.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves no selection, so nothing opens.
            if (lstPromozioni.SelectedItem == null) return;
            model.Modifica((Promozioni.Model.Promozioni)lstPromozioni.SelectedItem);
        }
    }
}
