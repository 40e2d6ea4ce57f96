/*
 * Shows the electronic-invoice rows of a shared CassaHotelVVM, which is also the DataContext, and
 * lets the user act on them from a context menu rebuilt on each right-click. The view and
 * attachment items pass the Id stored in their Tag to the model. The register and do-not-register
 * items close the window, then hand each selected row's Id to the model one at a time.
 */
using CassaHotel.VVModel;
using System.Collections.Generic;
using System.Windows;


namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelFEAcquisto.xaml
    /// </summary>
    public partial class WPFCassaHotelFEAcquisto : Window
    {
        /// <summary>
        /// Set only by the constructor that takes a model; the menu handlers use it, so they need
        /// that constructor.
        /// </summary>
        private CassaHotelVVM model = null;
        /// <summary>
        /// Replaced by a new menu on each right-click, so the initial instance is never attached to
        /// the list.
        /// </summary>
        private System.Windows.Controls.ContextMenu contextmenu = new System.Windows.Controls.ContextMenu();
        public WPFCassaHotelFEAcquisto()
        {
        }
        public WPFCassaHotelFEAcquisto(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Hides Window.ShowDialog with a void version, so callers using this type get no dialog
        /// result; it still blocks until the window closes.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {

            this.Close();
        }

        /// <summary>
        /// Rebuilds the context menu on every right-click from the current selection. Viewing the
        /// document or bridator attachment is offered only when exactly one row is selected.
        /// </summary>
        private void lstMovimenti_MouseRightButtonUp(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
           
            // Cleared first so that right-clicking with nothing selected shows no menu instead of
            // the previous one.
            lstMovimenti.ContextMenu = new System.Windows.Controls.ContextMenu();
            var voceselezionata = lstMovimenti.SelectedItem as FatturazioneElettronica.Model.Tabellafe;
            if (voceselezionata == null) return;

            contextmenu = new System.Windows.Controls.ContextMenu();
            System.Windows.Controls.MenuItem menuItem;

            // One selected row gives up to four items; with several rows, e.g. 3, only Non
            // registrare and Registra are added.
            var n = lstMovimenti.SelectedItems.Count;
            if (n == 1)
            {
                menuItem = new System.Windows.Controls.MenuItem();
                menuItem.Header = "Visualizzazione documento";
                menuItem.Tag = voceselezionata.Id;
                menuItem.Click += VisualizzaDocumento_Click;
                contextmenu.Items.Add(menuItem);

                // A null swAllegato counts as no attachment.
                if (voceselezionata.swAllegato.GetValueOrDefault())
                {
                    menuItem = new System.Windows.Controls.MenuItem();
                    menuItem.Header = "Visualizza allegato";
                    menuItem.Tag = voceselezionata.Id;
                    menuItem.Click += ScaricaAttach_Click;
                    contextmenu.Items.Add(menuItem);
                }
            }

            menuItem = new System.Windows.Controls.MenuItem();
            menuItem.Header = "Non registrare";
            // The Tag holds only the Id of SelectedItem, but the register handlers ignore it and
            // act on all selected rows.
            menuItem.Tag = voceselezionata.Id;
            menuItem.Click += NonRegistrare_Click;
            contextmenu.Items.Add(menuItem);

            menuItem = new System.Windows.Controls.MenuItem();
            menuItem.Header = "Registra";
            menuItem.Tag = voceselezionata.Id;
            menuItem.Click += Registra_Click;
            contextmenu.Items.Add(menuItem);

            lstMovimenti.ContextMenu = contextmenu;
        }

        private void VisualizzaDocumento_Click(object sender, RoutedEventArgs e)
        {
            // Tag holds a boxed Id; `as int?` turns anything that is not an int into null before
            // it reaches the model.
            this.model.VisualizzaDocumento((sender as System.Windows.Controls.MenuItem).Tag as int?);
        }

        private void ScaricaAttach_Click(object sender, RoutedEventArgs e)
        {
            this.model.ScaricaAttach((sender as System.Windows.Controls.MenuItem).Tag as int?);
        }

        private void NonRegistrare_Click(object sender, RoutedEventArgs e)
        {
            // The window closes before the model calls run, so they happen with the dialog already
            // gone.
            this.Close();
            foreach (var i in lstMovimenti.SelectedItems)
                this.model.NonRegistrare(new int?((i as FatturazioneElettronica.Model.Tabellafe).Id));
        }

        private void Registra_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            foreach (var i in lstMovimenti.SelectedItems)
                this.model.RegistraFE(new int?((i as FatturazioneElettronica.Model.Tabellafe).Id));
        }

        private void btnAssociazione_Click(object sender, RoutedEventArgs e)
        {

        }
    }
}
