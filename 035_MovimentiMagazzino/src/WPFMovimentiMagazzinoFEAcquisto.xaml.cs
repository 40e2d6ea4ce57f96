/*
 * Modal window listing Tabellafe records from a shared MovimentiMagazzinoVVM. A right click on the
 * list rebuilds a context menu for the selected record. Each menu item stores the record's Id in
 * its Tag, and its handler reads that Id back and passes it to one model method: RicercaDocumento,
 * VisualizzaDocumento, ScaricaAttach, NonRegistrare or RegistraFE. The DocumentGuid, the
 * swAllegato flag and a Provenienza of "A" each add one optional item, while viewing and
 * registering are always offered. Only registering closes the window.
 */
using FatturazioneElettronica.Model;
using MovimentiMagazzino.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoFEAcquisto.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoFEAcquisto : Window
    {
        MovimentiMagazzinoVVM model = null;
        /// <summary>
        /// Replaced by a new menu on every right click with a selection. The instance created here
        /// is never attached to the list.
        /// </summary>
        private ContextMenu contextmenu = new ContextMenu();
        public WPFMovimentiMagazzinoFEAcquisto()
        {
        }

        public WPFMovimentiMagazzinoFEAcquisto(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            
        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
        }

        private void lstMovimenti_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // The list's menu is reset first, so a right click with no Tabellafe selected shows an
            // empty menu instead of the one built for the previous record.
            lstMovimenti.ContextMenu = new ContextMenu();
            // The "as" cast yields null for a selection that is not a Tabellafe, and that case
            // returns with the empty menu.
            Tabellafe current= lstMovimenti.SelectedItem as Tabellafe;
            if (current == null) return;

            contextmenu = new ContextMenu();
            MenuItem item = new MenuItem();

            // Reception data is offered only when the record has a DocumentGuid. Null and empty
            // both count as missing.
            if (!string.IsNullOrEmpty(current.DocumentGuid))
            {
                item.Header = "Dati Ricezione";
                item.Tag = current.Id;
                item.Click += DatiInvio_Click;
                contextmenu.Items.Add(item);
            }

            item = new MenuItem();
            item.Header = "Visualizzazione documento";
            item.Tag = current.Id;
            item.Click += VisualizzaDocumento_Click;
            contextmenu.Items.Add(item);

            // A null swAllegato counts as false, so the attachment item appears only when the flag
            // is explicitly true.
            if (current.swAllegato.GetValueOrDefault())
            {
                item = new MenuItem();
                item.Header = "Visualizza allegato";
                item.Tag = current.Id;
                item.Click += ScaricaAttach_Click;
                contextmenu.Items.Add(item);
            }

            if (current.Provenienza == "A")
            {
                item = new MenuItem();
                item.Header = "Non registrare";
                item.Tag = current.Id;
                item.Click += NonRegistrare_Click;
                contextmenu.Items.Add(item);
            }

            item = new MenuItem();
            item.Header = "Registra";
            item.Tag = current.Id;
            item.Click += Registra_Click;
            contextmenu.Items.Add(item);

            // The menu is attached only after all its items are added, so the list shows the
            // complete set for this record.
            lstMovimenti.ContextMenu = contextmenu;
        }

        private void DatiInvio_Click(object sender, RoutedEventArgs e)
        {
            // The Tag was boxed from current.Id. If the Tag is not an int, "as int?" yields null,
            // and the model receives that null.
            int? id = (sender as MenuItem).Tag as int?;
            model.RicercaDocumento(id) ;
        }

        private void VisualizzaDocumento_Click(object sender, RoutedEventArgs e)
        {
            int? id = (sender as MenuItem).Tag as int?;
            model.VisualizzaDocumento(id);
        }

        private void ScaricaAttach_Click(object sender, RoutedEventArgs e)
        {
            int? id = (sender as MenuItem).Tag as int?;
            model.ScaricaAttach(id);
        }

        private void NonRegistrare_Click(object sender, RoutedEventArgs e)
        {
            int? id = (sender as MenuItem).Tag as int?;
            model.NonRegistrare(id);
        }

        private void Registra_Click(object sender, RoutedEventArgs e)
        {
            int? id = (sender as MenuItem).Tag as int?;
            model.RegistraFE(id);
            // Registering is the only action that closes the window. The other menu actions leave
            // it open so the user can work on further records.
            this.Close();
        }
    }

}
