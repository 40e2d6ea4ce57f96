/*
 * Code-behind for the event management panel. It binds to a shared MatrimoniEventiVVM, which is
 * also the DataContext, so values written to EventoCorrente reach the bound controls. Most buttons
 * simply forward to the view model. The control itself handles the dialogs that create or edit the
 * two committente records, the cascade from structure to sala to services, the attachment and menu
 * documents, contract printing and the user change. The fields oldstruttura and oldidsala remember
 * the last selections, so reloads run only on a real change. Libreria.InfoGlobali.LicenzaUso
 * chooses which anagrafica dialogs and which contract path are used.
 */
using MatrimoniEventi.Model;
using MatrimoniEventi.VVModel;
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MatrimoniEventi
{
    /// <summary>
    /// Logica di interazione per UCMatrimoniEventiGestione.xaml
    /// </summary>
    public partial class UCMatrimoniEventiGestione : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes the view model, and used by every handler, so the
        /// control must be built through that constructor.
        /// </summary>
        MatrimoniEventi.VVModel.MatrimoniEventiVVM model;
        /// <summary>
        /// Last structure seen by ComboBox_SelectionChanged; it starts null and compares structures
        /// by Id.
        /// </summary>
        Model.StrutturaRicettiva oldstruttura = null;
        /// <summary>
        /// Last sala id passed to model.CaricaServizi. It starts null, so a first null selection
        /// loads nothing while a first real id does.
        /// </summary>
        int? oldidsala = null;

        public UCMatrimoniEventiGestione(MatrimoniEventi.VVModel.MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The view model raises OnChiediCambioUtente when it needs a user change, and the same
            // dialog flow as the right-click path runs.
            model.OnChiediCambioUtente += new VVModel.MatrimoniEventiVVM.ChiediCambioUtente(Model_OnChiediCambioUtente);
        }

        private void Model_OnChiediCambioUtente()
        {
            cambiautente();
        }

        /// <summary>
        /// Calls neither InitializeComponent nor sets model; the handlers below need the other
        /// constructor.
        /// </summary>
        public UCMatrimoniEventiGestione()
        {
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiGestione();
                      
        }

        private void NuovaAnagrafica2(object sender, EventArgs e)
        {
            NuovaAnagrafica(2);
        }
        private void NuovaAnagrafica1(object sender, EventArgs e)
        {
            NuovaAnagrafica( 1);
        }
        /// <summary>
        /// Creates a new anagrafica through a dialog and makes it committente number indice. The
        /// record is added to ListaAnagrafica, the matching referente combo is rebound to that
        /// list, and the new Id is written to the property named IdCommittente plus the index. For
        /// example, indice 2 uses cmbreferente2 and sets EventoCorrente.IdCommittente2.
        /// </summary>
        internal void NuovaAnagrafica(int indice)
        {

            // The licence code picks which new-anagrafica dialog opens; both branches then take
            // the same steps.
            if (Libreria.InfoGlobali.LicenzaUso == "658")
            {
                GestioneAnagrafica.WPFNuovaAnagrafica wd = new GestioneAnagrafica.WPFNuovaAnagrafica();
                wd.ShowDialog();

                // Cancelled or closed dialog: nothing is added and the event keeps bridator current
                // client.
                if (wd.DialogResult != true) return;

                // Added before the combo is rebound, so the new item is already in the list when
                // its id is selected.
                model.ListaAnagrafica.Add(wd.AnagraficaCorrente);

                String nomecampo = "IdCommittente" + indice.ToString();
                Controlli.ComboRicerca combo;
                if (indice == 1) combo = cmbreferente1;
                else combo = cmbreferente2;
                combo.ItemsSource = model.ListaAnagrafica;
                // The property is found by name at run time. Renaming IdCommittente1 or
                // IdCommittente2 on the event type makes GetProperty return null, and this line
                // then throws.
                model.EventoCorrente.GetType().GetProperty(nomecampo).SetValue(model.EventoCorrente, wd.AnagraficaCorrente.Id, null);
                // Forces a layout pass right after the ItemsSource and the bound id change.
                combo.UpdateLayout();

            }
            else
            {
                GestioneAnagrafica.WPFNuovaAnagraficaPF wd = new GestioneAnagrafica.WPFNuovaAnagraficaPF();
                wd.ShowDialog();

                // As in the other branch, a cancelled dialog adds nothing and changes no
                // committente.
                if (wd.DialogResult != true) return;

                model.ListaAnagrafica.Add(wd.AnagraficaCorrente);

                String nomecampo = "IdCommittente" + indice.ToString();
                Controlli.ComboRicerca combo;
                if (indice == 1) combo = cmbreferente1;
                else combo = cmbreferente2;
                combo.ItemsSource = model.ListaAnagrafica;
                model.EventoCorrente.GetType().GetProperty(nomecampo).SetValue(model.EventoCorrente, wd.AnagraficaCorrente.Id, null);
                combo.UpdateLayout();

            }

        }

        /// <summary>
        /// Reacts to a change of structure. When the selected StrutturaRicettiva has a different Id
        /// from the last one, the sale of the new structure are loaded and the event's sala is
        /// cleared.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ComboBox box = sender as ComboBox;
            if (box != null)
            {
                Model.StrutturaRicettiva structure = box.SelectedItem as Model.StrutturaRicettiva;
                // The first structure seen is only stored, with no reload. For example, a first
                // selection with Id 5 stores 5; a later Id 7 reloads the sale and clears IdSala;
                // selecting 5 again after that reloads once more.
                if (oldstruttura == null)
                    oldstruttura = structure;

                // A cleared selection leaves oldstruttura and the event untouched.
                if (structure == null)

                    return;
                if (structure.Id != oldstruttura.Id)
                {
                    oldstruttura = structure;
                    model.CaricaSale(structure);
                    // The previous sala id belongs to the old structure, so it cannot stay on the
                    // event.
                    model.EventoCorrente.IdSala = null;
                }
            }
        }

        /// <summary>
        /// Reloads services only when the sala id differs from the last one. For example, choosing
        /// 3 and then 3 again loads once, while 3 followed by null reloads with null.
        /// </summary>
        private void CaricaServizi(object sender, Controlli.ElementoEventArgs e)
        {
            Controlli.ComboRicerca combo= sender as Controlli.ComboRicerca;
            if (combo != null)
            {
                // The as cast gives null when SelectedValue is not an int, and that null counts as
                // a change from any id.
                int? idsala = combo.SelectedValue as int?;
                if (idsala != oldidsala)
                {
                    oldidsala = idsala;
                    model.CaricaServizi(idsala);
                }
            }
        }
        /// <summary>
        /// Evento di cambio pannello per attuare una funzione
        /// sul pannello menu
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void CambioPannello(object sender, RoutedEventArgs e)
        {
            TabItem tabitem = sender as TabItem;
            // The as cast passes null when the sender is not a TabItem.
            model.CambioPannello(tabitem);
        }

        /// <summary>
        /// Opens the document manager for the current event's attachments, keyed by the event Id
        /// and a prefix.
        /// </summary>
        private void Allegati(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFGestioneDocumenti.Documenti documento = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();

            documento.Id = model.EventoCorrente.Id;
            // Menu uses the same event Id with a different prefix.
            documento.Prefisso = "GM";

            GestioneAnagrafica.WPFGestioneDocumenti wf = new GestioneAnagrafica.WPFGestioneDocumenti(documento);
            wf.ShowDialog();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.CambiaStorico();
        }

        private void ChiudiStorico(object sender, RoutedEventArgs e)
        {
            model.ChiudiStorico();
        }

        /// <summary>
        /// Same document manager as Allegati, with its own prefix. When the hotel settings name a
        /// menu folder, that folder becomes the dialog's default before it is shown.
        /// </summary>
        private void Menu(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFGestioneDocumenti.Documenti documento = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();

            documento.Id = model.EventoCorrente.Id;
            documento.Prefisso = "MNGM";

            GestioneAnagrafica.WPFGestioneDocumenti wf = new GestioneAnagrafica.WPFGestioneDocumenti(documento);
            if (!string.IsNullOrEmpty(model.DatiGeneraliHotel.CartellaMenuEventi))
                wf.SetCartellaDefault( model.DatiGeneraliHotel.CartellaMenuEventi);
            wf.ShowDialog();

        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.RinvioEvento();
        }

     

        /// <summary>
        /// Prints the contract. For the licence code checked here, the committente data, dates,
        /// guest count and prices are gathered and the Contratto658 template is printed through
        /// LibreriaFormulario; otherwise the view model prints it.
        /// </summary>
        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            Dictionary<string, object> valori = new Dictionary<string, object>();
            // Filled separately so null values become empty strings while being copied into
            // valori. Dictionary.Add throws on a repeated key, so the keys from caricadatisposi
            // must differ from those added below.
            Dictionary<string, object> valortemporaneo = new Dictionary<string, object>();
            caricadatisposi(valortemporaneo);
            foreach (var v in valortemporaneo)
                valori.Add(v.Key, v.Value == null ? string.Empty : v.Value);
            switch (Libreria.InfoGlobali.LicenzaUso)
            {
                case "658":
                    valori.Add("Anno", DateTime.Now.Year);
                    valori.Add("Mese", Libreria.InfoGlobali.DescrizioneMese(DateTime.Now.Month));
                    valori.Add("Giorno", DateTime.Now.Day);
                    // Pax is left out when NumeroOspiti is null, while PrezzoBambini falls back to
                    // 0 when it is missing.
                    if (model.EventoCorrente.NumeroOspiti.HasValue)
                        valori.Add("Pax", model.EventoCorrente.NumeroOspiti);
                    // Only the date part is used, formatted day/month/year with two-digit day and
                    // month, so day 5 of month 9 prints as 05/09 followed by the year.
                    valori.Add("DataEvento", model.EventoCorrente.DataEvento.Date.ToString("dd/MM/yyyy"));
                    valori.Add("Prezzo", model.EventoCorrente.PrezzoAdulti);
                    valori.Add("PrezzoBambini", model.EventoCorrente.PrezzoBambini.GetValueOrDefault());
                    valori.Add("DataStampa", DateTime.Now.ToString("dd/MM/yyyy"));

                    LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(valori, "Contratto658");

                    break;
                default:
                    model.StampaContratto();
                    break;
            }

        }

        private void Button_Click_4(object sender, RoutedEventArgs e)
        {
            model.StampaRiepilogo();
        }

        /// <summary>
        /// Fills dati with committente 1 under keys ending in Sposo and committente 2 under keys
        /// ending in Sposa, each record read from GestioneAnagraficaProvider. A committente that is
        /// not set adds none of its keys. A missing birthplace, birth date or document date leaves
        /// out only that key. An empty residence town still adds the three residence keys as empty
        /// strings. Other fields go in as read and may be null; the caller replaces nulls.
        /// </summary>
        private void caricadatisposi(Dictionary<string, object> dati)
        {
            
            if (model.EventoCorrente.IdCommittente1 != null)
            {
                GestioneAnagrafica.Model.Anagrafica anagsposo = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(model.EventoCorrente.IdCommittente1.Value);

                dati.Add("Sposo", anagsposo.RagionprineVane);

                if (!string.IsNullOrEmpty(anagsposo.LuogoNascita))
                {
                    GestioneAnagrafica.Model.Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagsposo.LuogoNascita);
                    dati.Add("LuogoNascitaSposo", comunenascita.Descrizione);
                }

                if (anagsposo.DataNascita.HasValue)
                {
                    dati.Add("DataNascitaSposo", anagsposo.DataNascita.Value.Date);
                }

                if (!string.IsNullOrEmpty(anagsposo.ComuneLegale))
                {
                    // A single lookup of the residence town supplies the city description, postal
                    // code and province.
                    GestioneAnagrafica.Model.Comuni comuneResidenza = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagsposo.ComuneLegale);
                    dati.Add("CittaResidenzaSposo", comuneResidenza.Descrizione);
                    dati.Add("CapSposo", comuneResidenza.Cap);
                    dati.Add("ProvSposo", comuneResidenza.Provincia);

                }
                else
                {
                    dati.Add("CittaResidenzaSposo", string.Empty);
                    dati.Add("CapSposo", string.Empty);
                    dati.Add("ProvSposo", string.Empty);

                }

                dati.Add("CFSposo", anagsposo.CodiceFiscale);
                dati.Add("TelSposo", anagsposo.NumeroTelefono1);
                dati.Add("CellSposo", anagsposo.NumeroTelefono2);
                dati.Add("EmailSposo", anagsposo.IndirizzoEmail);
                dati.Add("DocumentoSposo", anagsposo.DocumentoTipo);
                // Street and civic number are joined with a space, so when both are empty the
                // value is a single space.
                dati.Add("IndirizzoSposo", anagsposo.IndirizzoLegale + " " + anagsposo.NumeroCivicoLegale);
                if (anagsposo.DocumentoData.HasValue)
                    dati.Add("DataDocuSposo", anagsposo.DocumentoData.Value.Date);
                dati.Add("RilasciatoDaSposo", anagsposo.DocumentoLuogoRilascio);
            }
                      

            // The second committente follows the same sequence, using the Sposa keys.
            if (model.EventoCorrente.IdCommittente2 != null)
            {
                GestioneAnagrafica.Model.Anagrafica anagsposo = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(model.EventoCorrente.IdCommittente2.Value);

                dati.Add("Sposa", anagsposo.RagionprineVane);

                if (!string.IsNullOrEmpty(anagsposo.LuogoNascita))
                {
                    GestioneAnagrafica.Model.Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagsposo.LuogoNascita);
                    dati.Add("LuogoNascitaSposa", comunenascita.Descrizione);
                }

                if (anagsposo.DataNascita.HasValue)
                    dati.Add("DataNascitaSposa", anagsposo.DataNascita.Value.Date);


                if (!string.IsNullOrEmpty(anagsposo.ComuneLegale))
                {
                    GestioneAnagrafica.Model.Comuni comuneResidenza = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagsposo.ComuneLegale);
                    dati.Add("CittaResidenzaSposa", comuneResidenza.Descrizione);
                    dati.Add("CapSposa", comuneResidenza.Cap);
                    dati.Add("ProvSposa", comuneResidenza.Provincia);

                }
                else
                {
                    dati.Add("CittaResidenzaSposa", string.Empty);
                    dati.Add("CapSposa", string.Empty);
                    dati.Add("ProvSposa", string.Empty);
                }

                dati.Add("CFSposa", anagsposo.CodiceFiscale);
                dati.Add("TelSposa", anagsposo.NumeroTelefono1);
                dati.Add("CellSposa", anagsposo.NumeroTelefono2);
                dati.Add("EmailSposa", anagsposo.IndirizzoEmail);
                dati.Add("DocumentoSposa", anagsposo.DocumentoTipo);
                dati.Add("IndirizzoSposa", anagsposo.IndirizzoLegale + " " + anagsposo.NumeroCivicoLegale);
                if (anagsposo.DocumentoData.HasValue)
                    dati.Add("DataDocuSposa", anagsposo.DocumentoData.Value.Date);
                dati.Add("RilasciatoDaSposa", anagsposo.DocumentoLuogoRilascio);
            }
        }

        /// <summary>
        /// Stampa la disdetta della cerimonia
        /// e poi cancella la cerimonia
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void Button_Click_5(object sender, RoutedEventArgs e)
        {
            // The cancellation notice is printed before the event is deleted, while bridator data is
            // still loaded.
            model.StampaDisdetta();
            model.CancellaEvento();
        }

        /// <summary>
        /// Shows the wait cursor while the view model moves to the previous event (false), then
        /// restores the arrow.
        /// </summary>
        private void precedente(object sender, MouseButtonEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            model.VaiAEventoSuccessivo(false);
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Same as precedente, but true moves forward to the next event.
        /// </summary>
        private void prossimo(object sender, MouseButtonEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            model.VaiAEventoSuccessivo(true);
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void TextBlock_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // The right-click path to a user change works only for the licence code checked, and
            // only when the view model allows the user to be changed.
            if (Libreria.InfoGlobali.LicenzaUso != "933") return;
            //  richiamo cambio utente
            if (!model.swUtenteModificabile())
                return;
            cambiautente();
        }

        /// <summary>
        /// Loads the user list before the dialog binds to it, then applies the chosen code and
        /// refreshes the shown user description. A null or empty answer, as on cancel, changes
        /// nothing.
        /// </summary>
        private void cambiautente()
        {
            model.CaricaUtenti();
            WPFCambioUtente dialog = new WPFCambioUtente(model);
            dialog.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            string risposta = dialog.ShowDialog();
            if (!string.IsNullOrEmpty(risposta))
            {
                model.CambiaUtente(risposta);
                model.AggiornaDescrizioneUtente();
            }
        }

        /// <summary>
        /// Edits the first committente's record, read again from the provider by id; nothing
        /// happens when no committente is set.
        /// </summary>
        private void ModificaCommittente1(object sender, RoutedEventArgs e)
        {
            if (!model.EventoCorrente.IdCommittente1.HasValue)
                return;
            GestioneAnagrafica.Model.Anagrafica anag = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(model.EventoCorrente.IdCommittente1.Value);
            modificaanagrafica(anag);
        }

        /// <summary>
        /// The licence code picks the edit dialog, as in NuovaAnagrafica; the event keeps the same
        /// committente id.
        /// </summary>
        private void modificaanagrafica(GestioneAnagrafica.Model.Anagrafica anagrafica) 
        {
            if (Libreria.InfoGlobali.LicenzaUso == "658")
            {
                WPFModificaAnagrafica wp = new WPFModificaAnagrafica(anagrafica);
                wp.WindowStartupLocation = WindowStartupLocation.CenterOwner;
                wp.ShowDialog();
            }
            else
            {
                WPFModificaAnagraficaPF wp = new WPFModificaAnagraficaPF(anagrafica);
                wp.WindowStartupLocation = WindowStartupLocation.CenterOwner;
                wp.ShowDialog();

            }
        }

        private void ModificaCommittente2(object sender, RoutedEventArgs e)
        {
            if (!model.EventoCorrente.IdCommittente2.HasValue)
                return;
            GestioneAnagrafica.Model.Anagrafica anag = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(model.EventoCorrente.IdCommittente2.Value);
            modificaanagrafica(anag);
        }

        /// <summary>
        /// Asks for a decimal discount prefilled with the current one. On confirm, the value is
        /// stored and the view model updates the event; on cancel, nothing changes.
        /// </summary>
        private void ImpostaSconto(object sender, MouseButtonEventArgs e)
        {
            Controlli.InputBox inputBox = new Controlli.InputBox("Sconto", model.EventoCorrente.Sconto, Controlli.TipoTexbox.Decimal, 9);
            if (inputBox.ShowDialog())
            {
                model.EventoCorrente.Sconto = inputBox.ValoreDecimale;
                model.AggiornaEvento();
            }
        }
}
}
