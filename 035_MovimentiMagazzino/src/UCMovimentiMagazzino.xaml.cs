/*
 * Code-behind for the main warehouse-movements view, sharing the view model that the constructor
 * receives. Nearly every button or right-click handler forwards straight to one view-model method,
 * so the logic lives in the view model. The control does four things itself. It registers itself
 * as the view model's UCM. It scrolls the list to its first or last entry. It copies the list's
 * sort state before editing. It rebuilds the row context menu, tagging each item with the selected
 * movement's Id for the item handlers to read back.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using MovimentiMagazzino.VVModel;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCMovimentiMagazzino.xaml
    /// </summary>
    public partial class UCMovimentiMagazzino : UserControl
    {

        /// <summary>
        /// Shared view model, set once in the constructor; every handler below dereferences it.
        /// </summary>
        MovimentiMagazzinoVVM model = null;
        /// <summary>
        /// Holds the menu rebuilt by each right-click on the list; replaced, not cleared, each
        /// time.
        /// </summary>
        private ContextMenu contextmenu = new ContextMenu();
        public UCMovimentiMagazzino(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // Registers this control with the view model before the balance is shown, so
            // view-model code that reaches back through UCM finds it.
            model.UCM = this;
            model.VisualizzaSaldo();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Reads the view model's filter control, so UCMF must already be assigned when this
            // control loads.
            model.UCMF.txtDallaData.Focus();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiMovimenti();
        }
        private void btnVisualizza_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.RiletturaTabelle();
        }

        private void btnVaia_Click(object sender, RoutedEventArgs e)
        {
            model.Vaia();
        }
        private void btnFirmato_Click(object sender, RoutedEventArgs e)
        {
            model.DocumentoFirmato();
        }
        private void btnFirmato_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.DocumentiFirmati();
        }


        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaMovimenti();

        }

        private void btnDuplicati_Click(object sender, RoutedEventArgs e)
        {
            model.Duplicati();
        }

        private void btnTotali_Click(object sender, RoutedEventArgs e)
        {
            // Totals are computed only when the list exists and holds at least one movement;
            // otherwise the click does nothing.
            if (model.ElencoMovimentiMagazzino != null && model.ElencoMovimentiMagazzino.Count() != 0)
                model.VisualizzaTotali();
        }
        private void btnTotali_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {   
            model.AggiornaPrzAcq();
        }

        private void btnArticolo_Click(object sender, RoutedEventArgs e)
        {
            model.MovimentazioneArticolo();
        }
        private void btnArticoloOI_Click(object sender, RoutedEventArgs e)
        {
            model.MovimentazioneArticoloOI();
        }

        private void btnCtrNum_Click(object sender, RoutedEventArgs e)
        {
            model.ControlloNumerazioneDocumenti();
        }

        private void btnExport_Click(object sender, RoutedEventArgs e)
        {
            model.MovimentazioneExportImport();
        }

        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
            model.MovimentazioneImport();
        }

        private void btnListaApp_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoMovimentiApp();
        }

        private void btnUp_Click(object sender, RoutedEventArgs e)
        {
            // A null list or an empty one leaves the view unchanged.
            if (model.ElencoMovimentiMagazzino != null)
            {

                Model.ListaMovimentimagazzino primo = model.ElencoMovimentiMagazzino.FirstOrDefault();
                if (primo != null)
                {
                    lstMovimenti.ScrollIntoView(primo);
                    // Forces a layout pass so the scroll takes effect at once rather than on the
                    // next render.
                    lstMovimenti.UpdateLayout();
                }
            }
        }

        private void btnDown_Click(object sender, RoutedEventArgs e)
        {
            if (model.ElencoMovimentiMagazzino != null)
            {
                // Scrolls to the last movement, the mirror of the up button.
                Model.ListaMovimentimagazzino ultimo = model.ElencoMovimentiMagazzino.LastOrDefault();
                if (ultimo != null)
                {
                    lstMovimenti.ScrollIntoView(ultimo);
                    lstMovimenti.UpdateLayout();
                }
            }
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaLista();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("MovimentiMagazzino");
        }

        private void lstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Copies the list's current sort column and direction into the view model before
            // opening the item. The Enter-key path below opens the item without copying them.
            model.ColonnaOrdinamento = lstMovimenti.ColonnaOrdinamento;
            model.TipoOrdinamento = lstMovimenti.TipoOrdinamento;
            model.Modifica(lstMovimenti.SelectedItem);
        }
        private void lstMovimenti_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                // Enter with nothing selected is ignored.
                if (lstMovimenti.SelectedItem == null) return;
                model.Modifica(lstMovimenti.SelectedItem);
            }
        }
        private void lstMovimenti_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // The context menu is built from the row selected when the button is released; with no
            // selection the existing menu stays as it is.
            Model.ListaMovimentimagazzino MagDoc = (Model.ListaMovimentimagazzino)lstMovimenti.SelectedItem;
            if (MagDoc == null) return;
            //Cancello il context menu 
            lstMovimenti.ContextMenu = new ContextMenu();

            //Ricreo il context menu 
            contextmenu = new ContextMenu();

            MenuItem menultem = new MenuItem();
            menultem.Header = "Documento firmato";
            // Each item's Tag carries the selected movement's Id; the click handlers below read it
            // back as int?.
            menultem.Tag = MagDoc.Id;
            menultem.Click += DocumentoFirmato_Click;
            contextmenu.Items.Add(menultem);

            menultem = new MenuItem();
            menultem.Header = "Duplica documento";
            menultem.Tag = MagDoc.Id;
            menultem.Click += DuplicaDocumento_Click;
            contextmenu.Items.Add(menultem);

            menultem = new MenuItem();
            menultem.Header = "Gestione documenti";
            menultem.Tag = MagDoc.Id;
            menultem.Click += RichiamoDocumento_Click;
            contextmenu.Items.Add(menultem);

            // The extra search item is added only when the usage licence equals this exact value
            // or debug mode is on.
            if (Libreria.InfoGlobali.LicenzaUso == "176" || Libreria.InfoGlobali.ModalitaDebug)
            {
                menultem = new MenuItem();
                menultem.Header = "Imposta ricerca";
                menultem.Tag = MagDoc.Id;
                menultem.Click += ImpostaRicerca_Click;
                contextmenu.Items.Add(menultem);
            }

            lstMovimenti.ContextMenu = contextmenu;


        }

        private void DocumentoFirmato_Click(object sender, RoutedEventArgs e)
        {
            // Passes the Id as a nullable int; if the Tag is not an int, the view model receives
            // null.
            model.RicezioneDocumentoFirmato((sender as MenuItem).Tag as int?);
        }
        private void DuplicaDocumento_Click(object sender, RoutedEventArgs e)
        {
            model.DuplicaDocumento((sender as MenuItem).Tag as int?);
        }
        private void RichiamoDocumento_Click(object sender, RoutedEventArgs e)
        {
            // .Value requires the Tag to hold an int; any other value makes this line throw.
            model.RichiamoDocumenti(((sender as MenuItem).Tag as int?).Value);
        }

        private void ImpostaRicerca_Click(object sender, RoutedEventArgs e)
        {
            model.ImpostaRicerca(((sender as MenuItem).Tag as int?).Value);
        }



        private void btnVaia_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.RichiamaRicerca();
        }
    }

}
