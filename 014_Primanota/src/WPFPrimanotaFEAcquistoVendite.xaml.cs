/*
 * Dialog listing FatturazioneElettronica.Model.Tabellafe rows, bound to the shared PrimanotaVVM,
 * with every action handed to the model. A right-click builds a context menu for the selected row
 * and puts the row Id in each item's Tag. Each click handler passes that Tag as int? to the
 * matching model method. Registering closes the window before the model acts, and exiting clears
 * swFE and calls AzzeraFE before closing.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Libreria.ViewModels;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for WPFPrimanotaFEAcquistoVendite.xaml
    /// </summary>
    public partial class WPFPrimanotaFEAcquistoVendite : Window
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        /// <summary>
        /// Reassigned on every right-click, so it only ever holds the most recently built menu.
        /// </summary>
        private ContextMenu contextmenu = new ContextMenu();



        public WPFPrimanotaFEAcquistoVendite()
        {
        }

        public WPFPrimanotaFEAcquistoVendite(Primanota.VVModel.PrimanotaVVM model)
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
            model.swFE = false;
            model.AzzeraFE();
            this.Close();
        }

        /// <summary>
        /// The context menu is rebuilt on every right-click so bridator items match the selected row.
        /// </summary>
        private void lstMovimenti_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // Clearing the menu first means a right-click with no selected row shows no items
            // instead of the previous row's items.
            lstMovimenti.ContextMenu = new ContextMenu();
            FatturazioneElettronica.Model.Tabellafe filtrofe = lstMovimenti.SelectedItem as FatturazioneElettronica.Model.Tabellafe;
            if (filtrofe == null)
                return;
            contextmenu = new ContextMenu();
            MenuItem menuItem = new MenuItem();
            // The items depend on the row. "Dati Ricezione" needs a non-empty DocumentGuid, the
            // attachment entry needs swAllegato true, and "Non registrare" needs Provenienza "A".
            // Viewing and registering are always offered.
            if(!string.IsNullOrEmpty(filtrofe.DocumentGuid))
            {                
                menuItem.Header = "Dati Ricezione";
                menuItem.Tag = filtrofe.Id;
                menuItem.Click += DatiInvio_Click;
                contextmenu.Items.Add(menuItem);
            }
            menuItem = new MenuItem();            
            menuItem.Header = "Visualizzazione documento";
            menuItem.Tag = filtrofe.Id;
            menuItem.Click += VisualizzaDocumento_Click;
            contextmenu.Items.Add(menuItem);

            if (filtrofe.swAllegato == true)
            {
                menuItem = new MenuItem();
                menuItem.Header = "Visualizza allegato";
                menuItem.Tag = filtrofe.Id;
                menuItem.Click += ScaricaAttach_Click;
                contextmenu.Items.Add(menuItem);
            }
            if(filtrofe.Provenienza == "A")
            {
                menuItem = new MenuItem();
                menuItem.Header = "Non registrare";
                menuItem.Tag = filtrofe.Id;
                menuItem.Click += NonRegistrare_Click;
                contextmenu.Items.Add(menuItem);
            }
            menuItem = new MenuItem();
            menuItem.Header = "Registra";
            menuItem.Tag = filtrofe.Id;
            menuItem.Click += Registra_Click;
            contextmenu.Items.Add(menuItem);

            lstMovimenti.ContextMenu = contextmenu;
        }
        private void DatiInvio_Click(object sender, RoutedEventArgs e)
        {
            // The Tag holds the row Id; a Tag that is not an int reaches the model as null.
            model.RicercaDocumento((sender as MenuItem).Tag as int?);
        }
        private void VisualizzaDocumento_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaDocumento((sender as MenuItem).Tag as int?);
        }
        private void ScaricaAttach_Click(object sender, RoutedEventArgs e)
        {
            model.ScaricaAttach((sender as MenuItem).Tag as int?);
        }

        private void NonRegistrare_Click(object sender, RoutedEventArgs e)
        {
            model.NonRegistrare((sender as MenuItem).Tag as int?);
        }

        private void Registra_Click(object sender, RoutedEventArgs e)
        {
            // The window closes before RegistraFE runs, so whatever the model does next happens
            // with this dialog already gone.
            this.Close();
            model.RegistraFE((sender as MenuItem).Tag as int?);
        }

        private void btnAssociazione_Click(object sender, RoutedEventArgs e)
        {
            // Association is handled entirely by the model and does not depend on the selected
            // row.
            model.Associazione();
        }
    }
}
