/*
 * Code-behind for the view that edits a document's payments (Cassaincassi) and open items
 * (Partite) in two parallel lists. Each list follows the same cycle: a button creates or deletes
 * an entry through CassaHotelVVM, a double-click loads the selected entry for editing, and
 * LostFocus on the edit fields writes the changes back. After a create or an edit, focus moves to
 * the matching field so the user can type at once. On load, both editing switches on the model are
 * turned off.
 */
using Controlli;
using CassaHotel.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CassaHotel.Model;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaHotelGestioneIncassi.xaml
    /// </summary>
    public partial class UCCassaHotelGestioneIncassi : UserControl
    {
        public UCCassaHotelGestioneIncassi()
        {
            InitializeComponent();
        }
        CassaHotelVVM model = null;
        /// <summary>
        /// Created with the control; not referenced by any handler here.
        /// </summary>
        ContextMenu popupMenu = new ContextMenu();

        public UCCassaHotelGestioneIncassi(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void btnNuovoIncasso_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoIncasso();
            // Focus goes to the payment-type selector because a new payment starts with choosing
            // its type.
            cmbIncasso.Focus();
        }


        private void btnCancellaIncasso_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaIncasso();
        }

        private void Incasso_LostFocus(object sender, RoutedEventArgs e)
        {
            // Edits to a payment are committed when a payment field loses focus, not by a separate
            // save button.
            model.AggiornaIncasso();
        }


        private void listViewIncassi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewIncassi.SelectedItem == null)
                return;

            Cassaincassi c = listViewIncassi.SelectedItem as Cassaincassi;
            // Payments whose type has the same Id as TipoIncassoContanti cannot be opened for
            // editing by double-click.
            if (c.TipoIncasso.Id == model.TipoIncassoContanti.Id)
                return;

            model.ModificaIncasso(c);
            txtImportoIncasso.Focus();
        }

        private void btnNuovoSospeso_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoSospeso();
            cmbCliforSospeso.Focus();
        }

        private void btnCancellaSospeso_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaSospeso();
        }


        private void Sospeso_LostFocus(object sender, RoutedEventArgs e)
        {
            // Open-item edits are committed on LostFocus, like payments.
            model.AggiornaSospeso();
        }

        /// <summary>
        /// Double-clicking an open amount loads it for editing and moves focus to bridator amount field.
        /// </summary>
        private void listViewSospesi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewSospesi.SelectedItem == null)
                return;

            model.ModificaSospeso(listViewSospesi.SelectedItem as Partite);

            txtImportoSospeso.Focus();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Both sections use the same two icon files, loaded by name.
            bmpCancellaIncasso.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
            bmpNuovoIncasso.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");

            bmpCancellaSospeso.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
            bmpNuovoSospeso.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");


            // Editing stays off until a create or double-click action on the model turns it on.
            model.swAbilitaIncasso = false;
            model.swAbilitaSospeso = false;

        }
    }
}
