/*
 * Edits one hotel menu and its rows through the shared MenuHotelVVM. The row list has a context
 * menu whose entries depend on whether a row is selected, and each entry maps by its header text
 * to a model command. The buttons save, delete, print or leave. One ContextMenu object is reused:
 * it is cleared and refilled each time it opens. Before a command runs, the selected row is copied
 * into RigomenuCorrente and its Articolo into PiattoCorrente.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using MenuHotel.VVModel;

namespace MenuHotel
{
    /// <summary>
    /// Interaction logic for UCMenuHotelGestione.xaml
    /// </summary>
    public partial class UCMenuHotelGestione : UserControl
    {
        // Variabili interne
        private MenuHotelVVM model = null;      
        private ContextMenu popupMenu = new ContextMenu();

        public UCMenuHotelGestione()
        {
            InitializeComponent();
        }

        public UCMenuHotelGestione(MenuHotelVVM model)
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

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Unless the licence value is "121", the fourth column (index 3) is taken out of the
            // row grid.
            if (InfoGlobali.LicenzaUso != "121")
                gridView1.Columns.RemoveAt(3);
            // A menu with an empty code is treated as new, so focus goes to the code box;
            // MenuCorrente must already be set when the control loads.
            if (string.IsNullOrEmpty(model.MenuCorrente.Codice))
                this.txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        internal ContextMenu CreaPopup()
        {
            // The hard cast needs the selected item to be an Articolidistintabase or null.
            Model.Articolidistintabase rigoselezionato = (Model.Articolidistintabase)this.listView1.SelectedItem;
            popupMenu.Items.Clear();

            // "Aggiungi" is always offered; the other six entries appear only with a row selected.
            popupMenu.Items.Add(CreaRigoPopup("Aggiungi"));
            if (rigoselezionato != null)
            {
                popupMenu.Items.Add(CreaRigoPopup("Modifica"));
                popupMenu.Items.Add(CreaRigoPopup("Modifica piatto"));
                popupMenu.Items.Add(CreaRigoPopup("Elimina"));
                popupMenu.Items.Add(CreaRigoPopup("Inserisci"));
                popupMenu.Items.Add(CreaRigoPopup("Sposta su"));
                popupMenu.Items.Add(CreaRigoPopup("Sposta giu"));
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

            // The menu is rebuilt on each opening so bridator entries match the current selection.
            popupMenu = CreaPopup();
            this.listView1.ContextMenu = popupMenu;
        }

        public void EseguiComandoPopup(object sender, RoutedEventArgs e)
        {
            popupMenu.IsOpen = false;            

            if (this.listView1.SelectedItem != null)
            {
                model.RigomenuCorrente = this.listView1.SelectedItem as Model.Articolidistintabase;
                model.PiattoCorrente = model.RigomenuCorrente.Articolo;
            }

            MenuItem item = (MenuItem)sender;
            // Dispatch is by header text, so a header renamed in CreaPopup must be renamed here
            // too, or that click does nothing.
            switch (item.Header.ToString())
            {
                case "Aggiungi": model.AggiungiRigoMenu(); break;
                case "Modifica": model.ModificaRigoMenu(); break;
                case "Modifica piatto": model.ModificaPiattoRigoMenu(); break;
                case "Elimina": model.EliminaRigoMenu(); break;
                case "Inserisci": model.InserisciRigoMenu(); break;
                // "S" moves the row up and "G" moves it down, matching the two headers.
                case "Sposta su": model.SpostaDettaglio("S"); break;
                case "Sposta giu": model.SpostaDettaglio("G"); break;
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The form is left only when Aggiorna returns true, so a failed save keeps the user on
            // it.
            if (model.Aggiorna())
                model.Esci();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Printing runs only after a successful Aggiorna, so nothing is printed if the save
            // fails.
            if (model.Aggiorna())            
                model.Stampa();
        }
    }
}
