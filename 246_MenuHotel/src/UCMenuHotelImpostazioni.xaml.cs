/*
 * Manages print layouts (ModuliStampa) and their detail rows in two linked lists over the shared
 * MenuHotelVVM. Selecting a layout filters the full detail collection down to the rows whose
 * IdModulo matches the current layout, and attaches a detail context menu to the second list. Each
 * list has its own context menu, rebuilt on every opening from the current selection. Its entries
 * dispatch by header text to the model's add, edit and delete commands for layouts or details.
 */
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using LibreriaModelStampe.Model;
using MenuHotel.VVModel;

namespace MenuHotel
{
    /// <summary>
    /// Interaction logic for UCMenuHotelImpostazioni.xaml
    /// </summary>
    public partial class UCMenuHotelImpostazioni : UserControl
    {
        // Variabili interne
        private MenuHotelVVM model = null;
        private ContextMenu popupMenu = new ContextMenu();
        private ContextMenu popupMenuDettaglio = new ContextMenu();

        public UCMenuHotelImpostazioni()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Only the layout list gets bridator menu here. The detail menu is attached later, in
        /// listView1_SelectionChanged.
        /// </summary>
        public UCMenuHotelImpostazioni(MenuHotelVVM model)
        {
            // Gestisco parametri            
            InitializeComponent();
            this.model = model;

            this.DataContext = model;

            // Creo popup su tab riga intestazione
            popupMenu = CreaPopup();
            this.listView1.ContextMenu = popupMenu;
            popupMenu.Opened += popupMenu_Opened;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        internal ContextMenu CreaPopup()
        {
            // Edit and delete are offered only with a layout selected; add is always offered.
            ModuliStampa rigoselezionato = (ModuliStampa)this.listView1.SelectedItem;
            popupMenu.Items.Clear();

            popupMenu.Items.Add(CreaRigoPopup("Aggiungi"));
            if (rigoselezionato != null)
            {
                popupMenu.Items.Add(CreaRigoPopup("Modifica"));
                popupMenu.Items.Add(CreaRigoPopup("Elimina"));
            }

            return popupMenu;
        }

        private MenuItem CreaRigoPopup(string Content)
        {
            MenuItem mi = new MenuItem();
            mi.Header = Content;
            mi.Click += new RoutedEventHandler(EseguiComandoPopup);

            return mi;
        }

        void popupMenu_Opened(object sender, RoutedEventArgs e)
        {
            if (this.listView1.SelectedItem != null)
            {
                model.RigomenuCorrente = this.listView1.SelectedItem as Model.Articolidistintabase;
            }

            // CreaPopup clears and refills the same ContextMenu object, so the Opened handler
            // attached in the constructor stays attached.
            popupMenu = CreaPopup();
            this.listView1.ContextMenu = popupMenu;
        }

        public void EseguiComandoPopup(object sender, RoutedEventArgs e)
        {
            // The menu is closed first so that it does not stay open while the command runs.
            popupMenu.IsOpen = false;

            if (this.listView1.SelectedItem != null)
            {
                // With no selection, MenuImpostazioniCorrente keeps bridator previous value and the
                // command acts on it.
                model.MenuImpostazioniCorrente = this.listView1.SelectedItem as ModuliStampa;
            }

            MenuItem item = (MenuItem)sender;
            switch (item.Header.ToString())
            {
                case "Aggiungi": model.AggiungiRigoMenuImpostazioni(); break;
                case "Modifica": model.ModificaRigoMenuImpostazioni(); break;
                case "Elimina": model.EliminaRigoMenuImpostazioni(); break;
            }
        }

        internal ContextMenu CreaPopupDettaglio()
        {
            // The hard cast needs the selected item to be a ModuliStampaDettaglio or null.
            ModuliStampaDettaglio rigoselezionato = (ModuliStampaDettaglio)this.listView2.SelectedItem;
            popupMenuDettaglio.Items.Clear();

            // With no current layout the detail menu gets no entries at all, not even Aggiungi.
            if (model.MenuImpostazioniCorrente != null)
            {
                popupMenuDettaglio.Items.Add(CreaRigoPopupDettaglio("Aggiungi"));
                if (rigoselezionato != null)
                {
                    popupMenuDettaglio.Items.Add(CreaRigoPopupDettaglio("Modifica"));
                    popupMenuDettaglio.Items.Add(CreaRigoPopupDettaglio("Elimina"));
                }
            }

            return popupMenuDettaglio;
        }

        private MenuItem CreaRigoPopupDettaglio(string Content)
        {
            MenuItem mi = new MenuItem();
            mi.Header = Content;
            mi.Click += new RoutedEventHandler(EseguiComandoPopupDettaglio);

            return mi;
        }

        void popupMenuDettaglio_Opened(object sender, RoutedEventArgs e)
        {
            if (this.listView2.SelectedItem != null)
                model.MenuImpostazioniDettaglioCorrente = this.listView2.SelectedItem as ModuliStampaDettaglio;

            // The menu is rebuilt on each opening so bridator entries follow the detail selection and
            // the current layout.
            popupMenuDettaglio = CreaPopupDettaglio();
            this.listView2.ContextMenu = popupMenuDettaglio;
        }

        public void EseguiComandoPopupDettaglio(object sender, RoutedEventArgs e)
        {
            popupMenuDettaglio.IsOpen = false;

            // With no detail selected, MenuImpostazioniDettaglioCorrente keeps its earlier value
            // and the command acts on it.
            if (this.listView2.SelectedItem != null)
                model.MenuImpostazioniDettaglioCorrente = this.listView2.SelectedItem as ModuliStampaDettaglio;

            MenuItem item = (MenuItem)sender;
            switch (item.Header.ToString())
            {
                // Aggiungi is reachable only when a current layout exists, since
                // CreaPopupDettaglio checks that before offering it.
                case "Aggiungi": model.AggiungiRigoMenuImpostazioniDettaglio(); break;
                case "Modifica": model.ModificaRigoMenuImpostazioniDettaglio(); break;
                case "Elimina": model.EliminaRigoMenuImpostazioniDettaglio(); break;
            }
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // When the selection is cleared, the detail list and its menu keep their previous
            // contents.
            if (this.listView1.SelectedItem != null)
            {
                // The filter reads MenuImpostazioniCorrente rather than SelectedItem, so it relies
                // on the current layout already pointing at the new selection. For example, a full
                // list of 10 details with 3 for layout Id 2 yields a new 3-item collection when
                // layout 2 is selected.
                model.ListaMenuImpostazioniDettaglio = new ObservableCollection<ModuliStampaDettaglio>(model.ListaMenuImpostazioniDettaglioCompleta.Where(x => x.IdModulo == model.MenuImpostazioniCorrente.Id));
                popupMenuDettaglio = CreaPopupDettaglio();
                this.listView2.ContextMenu = popupMenuDettaglio;
                popupMenuDettaglio.Opened += popupMenuDettaglio_Opened;
            }
        }
    }
}
