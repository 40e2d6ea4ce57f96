/*
 * Manages an article's spare parts and consumables through ArticoliVVM. Two search controls, one
 * for saleable and one for non-saleable articles, each get their own sub-model from the model and
 * must have their bindings refreshed after every DataContext change. The panel registers itself as
 * the model's UCRC and loads the parts on load. After a part is added or edited, it re-binds,
 * enables and focuses the search controls so the user can pick the article.
 */
using Articoli.VVModel;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliRicambiConsumabili.xaml
    /// </summary>
    public partial class UCArticoliRicambiConsumabili : UserControl
    {
        ArticoliVVM model = null;

        public UCArticoliRicambiConsumabili()
        {
        }
        public UCArticoliRicambiConsumabili(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Each search control gets bridator own sub-model and must refresh bridator bindings after the
            // DataContext changes.
            this.CraVendibile.DataContext = this.model.CraVendibile;
            this.CraVendibile.AggiornaDataContext();
            this.CraNonVendibile.DataContext = this.model.CraNonVendibile;
            this.CraNonVendibile.AggiornaDataContext();
            this.model.UCRC = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.LeggiRicambi();
        }

#pragma warning disable IDE0060 // Rimuovere il parametro inutilizzato
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstRicambi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Articoliricambiconsumabili ricambio = (Articoliricambiconsumabili)lstRicambi.SelectedItem;

            // A null selection is passed to the model as is, and a row of another type throws on
            // the cast.
            model.ModificaRicambio((Articoliricambiconsumabili)lstRicambi.SelectedItem);
            FocusArticolo();

        }

        private void btnAggiungiRicambio_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiRicambio();
            FocusArticolo();
        }
#pragma warning restore IDE0060 // Rimuovere il parametro inutilizzato
        /// <summary>
        /// Runs after the model call, so the controls bind to the sub-models as they stand after
        /// the add or edit. Enabling comes before Focus because a disabled control cannot take
        /// focus.
        /// </summary>
        private void FocusArticolo()
        {
            // faccio il focus nell craVendibile
            this.CraVendibile.DataContext = model.CraVendibile;
            this.CraNonVendibile.DataContext = model.CraNonVendibile;
            this.CraVendibile.AggiornaDataContext();
            this.CraNonVendibile.AggiornaDataContext();

            this.CraVendibile.IsEnabled = true;
            this.CraNonVendibile.IsEnabled = true;
            this.CraVendibile.Focus();

        }
    }
}
