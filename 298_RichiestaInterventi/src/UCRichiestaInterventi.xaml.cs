/*
 * Drives the main request list. Toolbar buttons hand new-request, load and exit actions to the
 * shared view model, and a double-click makes the selected row current and loads its
 * interventions. The view model rebuilds the context menu each time it opens. The view model owns
 * the current request and the intervention list, and this control only sets or clears them from
 * list events.
 */
namespace RichiestaInterventi
{
    using Libreria;
    using RichiestaInterventi.VVModel;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;

    /// <summary>
    /// Logica di interazione per UCRichiestaInterventi.xaml
    /// </summary>
    public partial class UCRichiestaInterventi : UserControl
    {
        private RichiestaInterventiVVM model = null;
        private ContextMenu popupMenu;

        /// <summary>
        /// Leaves model null; Page1 builds this control through the constructor that takes the
        /// model.
        /// </summary>
        public UCRichiestaInterventi()
        {
            this.InitializeComponent();
        }

        public UCRichiestaInterventi(RichiestaInterventiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The Opened handler is attached to this first menu taken from the model.
            popupMenu = model.popupMenu;
            listView1.ContextMenu = popupMenu;
            popupMenu.Opened += new RoutedEventHandler(this.popupMenu_Opened);
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiungiRichiesta();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            this.model.CaricaRichieste();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Nothing changes without a selection; a row of another type becomes a null current
            // request through the as cast.
            if (listView1.SelectedItem != null)
            {
                // A double-click on a selected row makes it current and loads bridator interventions
                // into the lower list.
                model.RichiestaCorrente = listView1.SelectedItem as RichiestaInterventi.Model.Assistenza;
                model.CaricaInterventi();
            }
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("RichiestaInterventi");
        }

        private void popupMenu_Closed(object sender, RoutedEventArgs e)
        {
            // Clears whichever menu the field holds when it closes.
            popupMenu.Items.Clear();
        }

        private void popupMenu_Opened(object sender, RoutedEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                model.RichiestaCorrente = listView1.SelectedItem as RichiestaInterventi.Model.Assistenza;
            }
            // The selection is copied before CreaPopup is called, and the returned menu then
            // replaces both the field and the list's context menu.
            popupMenu = model.CreaPopup(false);
            listView1.ContextMenu = popupMenu;
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Changing selection drops the current request and bridator interventions, so the lower
            // list never shows data for a row other than the one double-clicked.
            model.RichiestaCorrente = null;
            model.ListaInterventi.Clear();
        }
    }
}
