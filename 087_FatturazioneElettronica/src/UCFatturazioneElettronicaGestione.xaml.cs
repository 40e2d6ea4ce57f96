/*
 * Drives a WPF user control whose lstMovimenti list shows Tabellafe rows, passing every button
 * click and right-click to the FatturazioneElettronicaVVM view-model given to the constructor.
 * That view-model is also the DataContext and gets a back-reference to the control. On the first
 * Loaded for a given model, it shows or hides controls by InfoGlobali module and license values
 * and then calls UCDocumento(false). Right-clicking a row rebuilds the list's context menu from
 * that row's Provenienza, DocumentGuid and flags, and from the matching year's portal. Each menu
 * item carries the row Id in Tag, so its click handler can hand that Id back to the model. The
 * list's column order is restored on load and saved whenever the columns change.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
using LibreriaWS.WSAttivazioni;
using Libreria;
using System.Collections.Specialized;
using System.Windows.Input;
using MenuItem = System.Windows.Controls.MenuItem;

namespace FatturazioneElettronica
{
    public partial class UCFatturazioneElettronicaGestione : UserControl
    {
        /// <summary>
        /// Only the parameterized constructor sets this, and every handler below dereferences it.
        /// </summary>
        FatturazioneElettronicaVVM model = null;
        /// <summary>
        /// Replaced with a fresh menu on each row right-click, so items from an earlier row never
        /// carry over.
        /// </summary>
        ContextMenu contextmenu = new ContextMenu();

        /// <summary>
        /// Runs neither InitializeComponent nor the model assignment, so named controls and model
        /// stay unset when the control is built this way.
        /// </summary>
        public UCFatturazioneElettronicaGestione()
        {
        }

        public UCFatturazioneElettronicaGestione(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            // The back-reference lets the view-model reach this control directly.
            model.UCGE = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // swUCGestione is set to true after the first load, so this block runs once per model
            // even though WPF can raise Loaded again, for example when the control is re-added to
            // the visual tree.
            if (!model.swUCGestione)
            {
                // Module values 2, 3 and 13 show the sector filter. For any other module the combo
                // is hidden and disabled, and IdSettoreFiltro is forced to 0 because the user can
                // no longer change it.
                if (InfoGlobali.ModuloUtente == 2 || InfoGlobali.ModuloUtente == 3 || InfoGlobali.ModuloUtente == 13)
                {
                    lblSettore.Visibility = Visibility.Visible;
                    cmbSettore.Visibility = Visibility.Visible;
                    cmbSettore.IsEnabled = true;
                }
                else
                {
                    lblSettore.Visibility = Visibility.Hidden;
                    cmbSettore.Visibility = Visibility.Hidden;
                    cmbSettore.IsEnabled = false;
                    model.IdSettoreFiltro = 0;
                }

                // btnSitoAdl appears for license "9999" or when the model's Debug flag is set.
                // Hidden, unlike Collapsed, keeps the button's layout space.
                if (InfoGlobali.LicenzaUso == "9999" || model.Debug)
                    btnSitoAdl.Visibility = Visibility.Visible;
                else
                    btnSitoAdl.Visibility = Visibility.Hidden;

                // Both buttons need license "1042" together with module 13, unless
                // InfoGlobali.ModalitaDebug is on. For example, license "1042" with module 2 hides
                // them.
                if ((InfoGlobali.LicenzaUso == "1042" && InfoGlobali.ModuloUtente == 13) || InfoGlobali.ModalitaDebug)
                {
                    btnSposta.Visibility = Visibility.Visible;
                    btnRegimiSpeciali.Visibility = Visibility.Visible;
                }
                else
                {
                    btnSposta.Visibility = Visibility.Hidden;
                    btnRegimiSpeciali.Visibility = Visibility.Hidden;
                }
                model.UCDocumento(false);
            }
            // Set outside the if, so it stays true on every later load.
            model.swUCGestione = true;

            // The cast throws InvalidCastException if the list's View is not a GridView.
            GridView view = (GridView)lstMovimenti.View;
            view.Columns.CollectionChanged += CambioOrdineColonne;
            // The three key strings match those in CambioOrdineColonne, so the order read here is
            // the same entry that column changes save.
            ViewList.LeggiOrdineListView(view, "FatturazioneElettronica", "UCFatturazioneElettronicaGestione", "lstMovimenti");
        }

        private void CambioOrdineColonne(object sender, NotifyCollectionChangedEventArgs e)
        {
            ViewList.CambioOrdineListView((GridView)lstMovimenti.View, "FatturazioneElettronica", "UCFatturazioneElettronicaGestione", "lstMovimenti");
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaGestione();
        }

        private void btnRegimiSpeciali_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaRegimiSpeciali();
        }

        private void btnContatori_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneContatori();
        }

        /// <summary>
        /// A right-click on the Visualizza button runs CtrAnagrafica instead of VisualizzaGestione.
        /// </summary>
        private void BtnVisualizza_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CtrAnagrafica();
        }

        private void btnImporta_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneImporta();
        }

        private void btnXml_Click(object sender, RoutedEventArgs e)
        {
            // The flag is raised only while VisualizzaXML runs and is cleared right after, so
            // other callers of VisualizzaXML see it as false.
            model.swRichiamoEsterno = true;
            model.VisualizzaXML();
            model.swRichiamoEsterno = false;
        }

        private void btnSitoAdl_Click(object sender, RoutedEventArgs e)
        {
            // The three site handlers differ only in the letter passed: "A" here, "P" for a left
            // click on btnSito and "D" for a right click on it.
            model.SitoTeltaLix("A");
        }

        private void btnSito_Click(object sender, RoutedEventArgs e)
        {
            model.SitoTeltaLix("P");
        }

        private void btnSito_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.SitoTeltaLix("D");
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("FatturazioneElettronica");
        }

        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneInvia();
        }

        private void BtnInvia_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right-click on Invia runs the duplicate check instead of sending.
            model.ControlloDuplicati();
        }

        private void btnEmail_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneEmail();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaDocumenti();
        }

        private void btnLista_Click(object sender, RoutedEventArgs e)
        {
            model.ListaDocumenti();
        }

        private void btnMancataConsegna_Click(object sender, RoutedEventArgs e)
        {
            model.ListaMancataConsegna();
        }

        private void btnCambi_Click(object sender, RoutedEventArgs e)
        {
            // Left click passes false and right click passes true to the same CambiStati method.
            model.CambiStati(false);
        }

        private void BtnCambi_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CambiStati(true);
        }

        private void btnSposta_Click(object sender, RoutedEventArgs e)
        {
            model.Sposta();
        }

        private void btnSposta_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right-click on Sposta runs CtrJson instead of Sposta.
            model.CtrJson();
        }

        private void btnRiscaricaRicevute_Click(object sender, RoutedEventArgs e)
        {
            model.RicevuteRiscarica();
        }

        private void btnRiscaricaRicevute_Associa(object sender, MouseButtonEventArgs e)
        {
            // Wired as a mouse-button handler, so AssociaLista runs on a mouse press rather than a
            // Click.
            model.AssociaLista();
        }

        private void btnRiscaricaXml_Click(object sender, RoutedEventArgs e)
        {
            model.RiscaricaXML();
        }

        private void ComboRicerca_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            model.ImpostaAziendaFE();
        }

        private void CmbTipoFatture_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.SelezionaTipoFattura();
        }

        private void PeriodoInvio(object sender, SelectionChangedEventArgs e)
        {
            model.PeriodoInvio();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // A null list is skipped. Otherwise the Selezione flag is set on every row.
            if (model.ListaTabellaFE != null)
            {
                foreach (Tabellafe tbFE in model.ListaTabellaFE)
                    tbFE.Selezione = true;
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaTabellaFE != null)
            {
                foreach (Tabellafe tbFE in model.ListaTabellaFE)
                    tbFE.Selezione = false;
            }
        }

        private void lstMovimenti_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // The menu is cleared first, so a right-click with no Tabellafe selected shows an
            // empty menu instead of the previous row's items.
            lstMovimenti.ContextMenu = new ContextMenu();
            if (lstMovimenti.SelectedItem is not Tabellafe tbFE)
                return;

            // Finds the year record for the current FE and the row's Esercizio. FirstOrDefault
            // yields null when none matches. The portal checks near the end of this method read
            // FEAnno.
            model.FEAnno = model.ListaFEAnno.FirstOrDefault(x => x.IdFE == model.FE.Id && x.Esercizio == tbFE.Esercizio);

            contextmenu = new ContextMenu();
            MenuItem menuitem = new MenuItem();

            // The certified-data entry is offered only when the row has a DocumentGuid. Its header
            // reads "Dati Ricezione" for Provenienza "A" and "Dati invio" for any other value.
            if (!string.IsNullOrEmpty(tbFE.DocumentGuid))
            {
                //Dati certificati - Invio/Ricezione
                if (tbFE.Provenienza == "A")
                    menuitem.Header = "Dati Ricezione";
                else
                    menuitem.Header = "Dati invio";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += DatiInvio_Click;
                contextmenu.Items.Add(menuitem);
            }

            menuitem = new MenuItem();
            menuitem.Header = "Dati anagrafici";
            menuitem.Tag = tbFE.Id;
            menuitem.Click += ModificaDatiAnagrafici;
            contextmenu.Items.Add(menuitem);

            // "Altri dati" appears only for Provenienza "M" or "H", and "Dati documento" only for
            // "A", so a row never gets both.
            if (tbFE.Provenienza == "M" || tbFE.Provenienza == "H")
            {
                menuitem = new MenuItem();
                menuitem.Header = "Altri dati";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += AltriDati;
                contextmenu.Items.Add(menuitem);
            }

            if (tbFE.Provenienza == "A")
            {
                menuitem = new MenuItem();
                menuitem.Header = "Dati documento";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += DatiDocumento;
                contextmenu.Items.Add(menuitem);
            }

            menuitem = new MenuItem();
            menuitem.Header = "Visualizzazione documento";
            menuitem.Tag = tbFE.Id;
            menuitem.Click += VisualizzaDocumento_Click;
            contextmenu.Items.Add(menuitem);

            menuitem = new MenuItem();
            menuitem.Header = "Visualizzazione file";
            menuitem.Tag = tbFE.Id;
            menuitem.Click += VisualizzaFile_Click;
            contextmenu.Items.Add(menuitem);

            if (tbFE.swAllegato == true)
            {
                menuitem = new MenuItem();
                menuitem.Header = "Visualizza allegato";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += ScaricaAttach_Click;
                contextmenu.Items.Add(menuitem);
            }

            // Receipts are listed only for rows that are not "A", have swInvio true and already
            // have a DocumentGuid.
            if (tbFE.swInvio == true && !string.IsNullOrEmpty(tbFE.DocumentGuid) && tbFE.Provenienza != "A")
            {
                menuitem = new MenuItem();
                menuitem.Header = "Ricevute";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += ListaRicevute_Click;
                contextmenu.Items.Add(menuitem);
            }

            // This entry and the next one are mutually exclusive, since IdProvenienza is 0 in one
            // test and 99999999 in the other. Both need an "A" row with swContabilita Visible, and
            // both call NonRegistrare_Click with only the Id, so the model decides the action from
            // the row's own data.
            if (tbFE.Provenienza == "A" && tbFE.IdProvenienza == 0 && model.swContabilita == Visibility.Visible)
            {
                menuitem = new MenuItem();
                menuitem.Header = "Non registrare in PN";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += NonRegistrare_Click;
                contextmenu.Items.Add(menuitem);
            }

            if (tbFE.Provenienza == "A" && tbFE.IdProvenienza == 99999999 && model.swContabilita == Visibility.Visible)
            {
                menuitem = new MenuItem();
                menuitem.Header = "Registrare in PN";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += NonRegistrare_Click;
                contextmenu.Items.Add(menuitem);
            }

            //Cancella Invio/Ricezione
            menuitem = new MenuItem();
            // The delete entry is always added. Only its header changes with Provenienza.
            if (tbFE.Provenienza == "A")
                menuitem.Header = "Cancella Ricezione";
            else
                menuitem.Header = "Cancella Invio";
            menuitem.Tag = tbFE.Id;
            menuitem.Click += CancellaInvio_Click;
            contextmenu.Items.Add(menuitem);

            // Associa is offered for a row that is not "A", has no DocumentGuid, and belongs to a
            // year whose Portale is "AI".
            if (tbFE.Provenienza != "A" && string.IsNullOrEmpty(tbFE.DocumentGuid) && model.FEAnno.Portale == "AI")
            {
                menuitem = new MenuItem();
                menuitem.Header = "Associa";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += AssociaGuid_Click;
                contextmenu.Items.Add(menuitem);
            }

            // Resend needs a row that is not "A", has a DocumentGuid, uses portal "AI" or "EI",
            // and has a StatoConsegna starting with "NS" or "NE". For example, "NS" on an "EI"
            // year qualifies, while any other prefix does not.
            if (tbFE.Provenienza != "A" && !string.IsNullOrEmpty(tbFE.DocumentGuid) && (model.FEAnno.Portale == "AI" || model.FEAnno.Portale == "EI") && (tbFE.StatoConsegna.StartsWith("NS") || tbFE.StatoConsegna.StartsWith("NE")))
            {
                menuitem = new MenuItem();
                menuitem.Header = "Reinvio";
                menuitem.Tag = tbFE.Id;
                menuitem.Click += ReinvioScartate;
                contextmenu.Items.Add(menuitem);
            }

            // The menu is attached only after all items are added, so it opens complete.
            lstMovimenti.ContextMenu = contextmenu;
        }

        private void DatiInvio_Click(object sender, RoutedEventArgs e)
        {
            // Reads back the row Id stored in Tag. The as int? cast yields null instead of
            // throwing when Tag is not a boxed int.
            model.RicercaDocumento((sender as MenuItem).Tag as int?);
        }

        private void VisualizzaDocumento_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaDocumento((sender as MenuItem).Tag as int?);
        }

        private void VisualizzaFile_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaFile((sender as MenuItem).Tag as int?);
        }

        private void ScaricaAttach_Click(object sender, RoutedEventArgs e)
        { 
            model.ScaricaAttach((sender as MenuItem).Tag as int?);
        }

        private void ListaRicevute_Click(object sender, RoutedEventArgs e)
        {
            model.ListaRicevute((sender as MenuItem).Tag as int?);
        }

        private void NonRegistrare_Click(object sender, RoutedEventArgs e)
        {
            // Serves both the "Non registrare in PN" and "Registrare in PN" entries.
            model.NonRegistrare((sender as MenuItem).Tag as int?);
        }

        private void CancellaInvio_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaDocumento((sender as MenuItem).Tag as int?);
        }

        private void AssociaGuid_Click(object sender, RoutedEventArgs e)
        {
            model.AssociaGuid((sender as MenuItem).Tag as int?);
        }

        private void DatiDocumento(object sender, RoutedEventArgs e)
        {
            int? idFE = (sender as MenuItem).Tag as int?;
            // First throws InvalidOperationException when no row has this Id, for example if
            // ListaTabellaFE was reloaded between opening the menu and clicking.
            Tabellafe tbFE = model.ListaTabellaFE.First(x => x.Id == idFE);
            model.ModificaDatiDocumento(tbFE);
        }

        private void ModificaDatiAnagrafici(object sender, RoutedEventArgs e)
        {
            int? idFE = (sender as MenuItem).Tag as int?;
            Tabellafe tbFE = model.ListaTabellaFE.First(x => x.Id == idFE);
            // Passes the row object itself, unlike the Id-based handlers above, so the model does
            // not look the row up again.
            model.ModificaDatiAnagrafici(tbFE);
        }

        private void AltriDati(object sender, RoutedEventArgs e)
        {
            int? idFE = (sender as MenuItem).Tag as int?;
            Tabellafe tbFE = model.ListaTabellaFE.First(x => x.Id == idFE);

            // Same lookup as DatiDocumento, handing the whole row to VisualizzaAltriDati.
            model.VisualizzaAltriDati(tbFE);
        }

        private void ReinvioScartate(object sender, RoutedEventArgs e)
        {
            int? idFE = (sender as MenuItem).Tag as int?;
            // The row passed here is the one that met the resend conditions when the menu was
            // built. Its state is not checked again before ReinvioScartate runs.
            Tabellafe tbFE = model.ListaTabellaFE.First(x => x.Id == idFE);

            model.ReinvioScartate(tbFE);
        }
    }
}
