/*
 * Shows the debit cards of the CarteAddebitoVVM it is given and passes button and context menu
 * actions to that view model. Toolbar actions first ask CercaCarta to find a card, giving a label
 * for the operation. A found card is selected and scrolled into view before the model acts on it.
 * Context menu entries act on the card already selected in the list. Handlers read the model
 * field, so the control relies on the constructor that receives the model.
 */
using CarteAddebito.Model;
using CarteAddebito.VVModel;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CarteAddebito
{
    /// <summary>
    /// Interaction logic for UCCarteAddebito.xaml
    /// </summary>
    public partial class UCCarteAddebito : UserControl
    {
        /// <summary>
        /// Stays null with the parameterless constructor, and every handler below dereferences it.
        /// </summary>
        private CarteAddebitoVVM model = null;
        /// <summary>
        /// Replaced by a new menu on each right click with a selected card.
        /// </summary>
        private ContextMenu contextmenu = new ContextMenu();

        public UCCarteAddebito()
        {
            InitializeComponent();
        }

        public UCCarteAddebito(CarteAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext makes the XAML bindings resolve against the shared view model.
            this.DataContext = model;
            // With one structure or none, the structure column is dropped. The column is found by
            // its header text, so it must read exactly "Struttura".
            if (model.ListaStrutture.Count() <= 1)
            {
                var  gridView = this.listView1.View as GridView;
                var column = gridView.Columns.FirstOrDefault(x => x.Header.ToString() == "Struttura");
                gridView.Columns.Remove(column);
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the hosting page through the key "CarteAddebito".
            InfoGlobali.ChiudiPagina("CarteAddebito");
        }

        private void btnAttivazione_Click(object sender, RoutedEventArgs e)
        {
            // The flag is cleared before Attivazione runs. The deactivation button clears it the
            // same way.
            this.model.swNuovaAttivazione = false;
            this.model.Attivazione();
        }

        /// <summary>
        /// The menu is rebuilt on every right click so bridator entries match the selected card. Without
        /// a selected card, the previous menu is left as it is.
        /// </summary>
        private void listView1_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            var item = this.listView1.SelectedItem as Carteaddebito;
            if (item == null) return;
            this.contextmenu = new ContextMenu();
            MenuItem menuitem = new MenuItem();
            // Cards of type "P" get Ricarica as their first entry. For example, a "P" card with a
            // DataFine under licence "862" gets Ricarica, Disattivazione and Prolungamento. Any
            // other card gets Disattivazione, plus Prolungamento under the same condition.
            if (item.Tipo == "P")
            {
                menuitem.Header = "Ricarica";
                menuitem.Tag = item.Id;
                menuitem.Click += Ricarica_Click;
                this.contextmenu.Items.Add(menuitem);
                // A new MenuItem is needed here, or the already added Ricarica entry would be
                // reused for Disattivazione.
                menuitem = new MenuItem();
            }
            menuitem.Header = "Disattivazione";
            menuitem.Tag = item.Id;
            menuitem.Click += Disattivazione_Click;
            this.contextmenu.Items.Add(menuitem);
            if (InfoGlobali.LicenzaUso == "862" && !FunzioniNumeriche.IsNullOrZero(item.DataFine))
            {
                menuitem = new MenuItem();
                menuitem.Header = "Prolungamento";
                menuitem.Tag = item.Id;
                menuitem.Click += Prolungamento_Click;
                this.contextmenu.Items.Add(menuitem);
            }
            this.listView1.ContextMenu = this.contextmenu;
        }

        private void Ricarica_Click(object sender, RoutedEventArgs e)
        {
            // The card comes from the list's current selection, not from the menu item's Tag.
            var item = this.listView1.SelectedItem as Carteaddebito;
            this.model.Ricarica(item);
        }

        private void Disattivazione_Click(object sender, RoutedEventArgs e)
        {
            var item = this.listView1.SelectedItem as Carteaddebito;
            this.model.Disattivazione(item);
        }

        private void Prolungamento_Click(object sender, RoutedEventArgs e)
        {
            var item = this.listView1.SelectedItem as Carteaddebito;
            this.model.Prolungamento(item);
        }

        private void btnRendiconti_Click(object sender, RoutedEventArgs e)
        {
            this.model.Rendiconti();
        }

        private void btnRicarica_Click(object sender, RoutedEventArgs e)
        {
            // A null result from the lookup ends the action with no selection change.
            var item = this.model.CercaCarta("Ricarica");
            if (item == null) return;
            // The card is selected before Ricarica runs, so the list shows which card is being
            // changed.
            this.listView1.SelectedItem = item;
            this.listView1.ScrollIntoView(item);
            this.model.Ricarica(item);

        }

        private void btnDisattivazione_Click(object sender, RoutedEventArgs e)
        {
            this.model.swNuovaAttivazione = false;
            var item = this.model.CercaCarta("Disattivazione");
            if (item == null) return;
            this.listView1.SelectedItem = item;
            this.listView1.ScrollIntoView(item);
            this.model.Disattivazione(item);
        }

        private void btnCercacarta_Click(object sender, RoutedEventArgs e)
        {
            // This lookup only locates and highlights the card; no action follows.
            var item = this.model.CercaCarta("Ricerca");
            if (item == null) return;
            this.listView1.SelectedItem = item;
            this.listView1.ScrollIntoView(item);
        }

        private void btnAssociacarta_Click(object sender, RoutedEventArgs e)
        {
            var item = this.model.CercaCarta("Associazione");
            if (item == null) return;
        }

        private void CmbAddebito_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Changing the charge combo rebuilds the filtered view through VistaFiltrata.
            this.model.VistaFiltrata();
        }
    }
}
