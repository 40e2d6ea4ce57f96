/*
 * Master-detail list of porter Housekeeping entries. Selecting a row shows its ListaDettaglio
 * lines in listView2. A right click builds a context menu for the selected row: a header with its
 * description, a separator, an optional "Modifica" item and an "Intervento" item. Loading the
 * control asks the model to load the entries.
 */
using Controlli;
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace HouseKeeping

{
    public partial class UCHouseKeepingFacchiniVisualizza : UserControl
    {
        HouseKeepingVVM model = null;

        /// <summary>
        /// This initial menu is thrown away; a new one is built on every right click.
        /// </summary>
        ContextMenu contextmenu = new ContextMenu();
        public UCHouseKeepingFacchiniVisualizza()
        {
            InitializeComponent();
        }

        public UCHouseKeepingFacchiniVisualizza(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }
        private void ListView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // When the selection is cleared, listView2 keeps showing the last entry's details.
            if (listView1.SelectedItem != null)
            {
                Housekeeping listino = listView1.SelectedItem as Housekeeping;
                listView2.ItemsSource = listino.ListaDettaglio;
            }
        }
        private void listView1_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
             Housekeeping listino = listView1.SelectedItem as Housekeeping;
            // Without a selected row no menu is built, and listView1 keeps any menu it already
            // had.
            if (listino == null) return;
            contextmenu = new ContextMenu();
            MenuItem mnuHeader = new MenuItem();
            mnuHeader.Header = listino.LFMDescrizioneListView;
            contextmenu.Items.Add(mnuHeader);
            contextmenu.Items.Add(new Separator());
            // "Modifica" is offered when the user is not a porter, when no TecnicoUtente is set,
            // or when the row belongs to that technician. For example, with swFacchino true,
            // TecnicoUtente 7 and IdTecnico 3, the menu shows only the header and "Intervento".
            if (!model.swFacchino || (InfoGlobali.TecnicoUtente == null || (listino.IdTecnico == InfoGlobali.TecnicoUtente)))
            {
                mnuHeader = new MenuItem();
                mnuHeader.Header = "Modifica";
                // The Tag holds the row Id, but neither click handler reads it. Both work through
                // the model alone.
                mnuHeader.Tag = listino.Id;
                mnuHeader.Click += modifica_Click;
                contextmenu.Items.Add(mnuHeader);
            }
              mnuHeader = new MenuItem();
            mnuHeader.Header = "Intervento";
            mnuHeader.Tag = listino.Id;
            mnuHeader.Click += intervento_Click;
            contextmenu.Items.Add(mnuHeader);

            // The new menu replaces the previous one on listView1.
            listView1.ContextMenu = contextmenu;
        }

        private void intervento_Click(object sender, RoutedEventArgs e)
        {
            model.InterventoFacchini();
        }

        private void modifica_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageFacchini();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingFacchiniCarica();
        }
    }
}
