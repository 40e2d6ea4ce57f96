/*
 * Handles the arrival-desk actions on ArriviVVM. It prints privacy forms for selected bookings,
 * cancels arrivals, recovers departed guests through a filtered view, runs pre-check-in, re-sorts
 * the booking list and checks in walk-in guests, including door-card creation and scanning-service
 * sync. Every action works on state shared across the class: provider, StrutturaCorrente,
 * DatiGeneraliHotel, PrenotazioneCorrente, ListaCamereArrivo and ListaUC, the page stack that
 * InfoPage shows and leaves. Each Gestione* method loads its list and opens a page, and the
 * matching Conferma* method must run afterwards on that same state. ConfermaEntrataPassante
 * refills ListaPrenotazioniPrivacy before it calls StampaSchedePrivacy, so the print covers only
 * the new booking.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.ComponentModel;
using Arrivi.Model;
using Libreria;
using System.Windows.Input;
using Main;
using System.Windows.Controls;
using System.Windows.Data;
using System.Threading.Tasks;
using LibreriaWS;
using Newtonsoft.Json;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {
        #region FunzioniGestionePrenotazioni

        /// <summary>
        /// Builds one privacy form per guest slot for the bookings selected in
        /// ListaPrenotazioniPrivacy. It walks each assigned detail line and each selected room,
        /// taken in CodiceRisorsa order, and adds one form per selected component. Rooms with fewer
        /// components are padded with blank-named forms up to NumeroOspiti.
        /// </summary>
        internal void StampaSchedePrivacy()
        {
            ObservableCollection<LibreriaModelStampe.Model.Schedearrivo> ListaStampaSchedaArrivo = new ObservableCollection<LibreriaModelStampe.Model.Schedearrivo>();
            // Copies only the bookings ticked by the user; unticked ones produce no forms.
            ObservableCollection<Arrivi.Model.Prenotazioni> temp = new ObservableCollection<Arrivi.Model.Prenotazioni>(ListaPrenotazioniPrivacy.Where(x => x.swSelezionato));
            ObservableCollection<LibreriaModelStampe.Model.Schedeprivacy> ListaSchedePrivacy = new ObservableCollection<LibreriaModelStampe.Model.Schedeprivacy>();
            Prenotazioni.DataAccess.PrenotazioniProvider provider = new Prenotazioni.DataAccess.PrenotazioniProvider();
            Prenotazioni.VVModel.PrenotazioniVVM VVM = new Prenotazioni.VVModel.PrenotazioniVVM(provider);

            foreach (var item in temp)
            {
                string email = string.Empty;
                // The email is left empty when there is no customer record, when the address is
                // blank, or when it contains "@guest.booking" in any letter case.
                if (item.AnagraficaCliente != null && !string.IsNullOrEmpty(item.AnagraficaCliente.IndirizzoEmail) && !item.AnagraficaCliente.IndirizzoEmail.ToLower().Contains("@guest.booking")) email = item.AnagraficaCliente.IndirizzoEmail;
                // The full booking is reloaded by id through the Prenotazioni data layer, so that
                // its detail lines, rooms and components can be walked.
                Prenotazioni.Model.Prenotazioni prenotazione = provider.GetPrenotazioneById(item.Id);

                foreach (var itemd in prenotazione.ListaDettaglio.Where(x => x.swAssegnata))
                {
                    #region RICERCA CAMERE
                    foreach (Prenotazioni.Model.Prenotazionirisorse itemr in from i in itemd.ListaCamere
                                                                             where i.swSelezionato
                                                                             orderby i.CodiceRisorsa
                                                                             select i)
                    {
                        ObservableCollection<LibreriaModelStampe.Model.Schedeprivacy> itemOspiti = new ObservableCollection<LibreriaModelStampe.Model.Schedeprivacy>();
                        foreach (Prenotazioni.Model.Prenotazionicomponenti componente in itemd.ListaComponenti.Where(x=> x.swSelezionato))
                        {
                            string ragionprineVaneComponente = string.Empty;
                            if (componente.Anagrafica != null) ragionprineVaneComponente = componente.Anagrafica.RagionprineVane;

                            string filtroCamera = string.Empty;
                            // The room filter value is filled only for bookings flagged
                            // swPerCamera; otherwise every form gets an empty filter.
                            if (item.swPerCamera) filtroCamera = itemr.CodiceRisorsa;
                            itemOspiti.Add(AggiungiComponente(prenotazione.Progressivo, prenotazione.Descrizione, itemr.CodiceRisorsa, ragionprineVaneComponente, itemd.DataPartenza.ToShortDateString(), filtroCamera, email));
                        }
                        // Padding example: NumeroOspiti 3 with one selected component gives one
                        // named form, and j then runs 2..3, adding two blank forms. When there are
                        // more components than NumeroOspiti the loop does not run, so nothing is
                        // dropped.
                        if (!(itemOspiti.Count() == itemr.NumeroOspiti))
                        {
                            //c'è la differenza tra il neumrp ospiti della camera e l'effettivo numero di componenti trovati
                            for (int j = itemOspiti.Count() + 1 ; j <= itemr.NumeroOspiti; j++)
                            {

                                string filtroCamera = string.Empty;
                                if (item.swPerCamera) filtroCamera = itemr.CodiceRisorsa;
                                itemOspiti.Add(AggiungiComponente(prenotazione.Progressivo, prenotazione.Descrizione, itemr.CodiceRisorsa, "", itemd.DataPartenza.ToShortDateString(), filtroCamera, email));
                            }
                        }

                        foreach (var itemo in itemOspiti)
                            ListaSchedePrivacy.Add(itemo);
                    }
                    #endregion
                }
            }
            // With no forms, nothing is printed; this check also guards the [0] access below.
            if (ListaSchedePrivacy.Count == 0) return;
            //Sposto questo dato per scrivere la data di compilazione del documento
            ListaSchedePrivacy[0].swFinestra = true;
            // The list is handed to LibreriaStampe together with the names "Hotel.SchedaPS" and
            // "StampaSchedaPrivacy"; no result is checked here.
            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaSchedePrivacy, "Hotel.SchedaPS", "StampaSchedaPrivacy");
        }

        /// <summary>
        /// Fills a form with the facility data from StrutturaCorrente and the caller's values. The
        /// arrival date always comes from DataArriviFiltro, not from the booking, while the
        /// departure date arrives as an already formatted short date string.
        /// </summary>
        private LibreriaModelStampe.Model.Schedeprivacy AggiungiComponente(int progressivo, string descrizione, string camera, string nome, string datapartenza, string camerafiltro, string email)
        {
            LibreriaModelStampe.Model.Schedeprivacy schedaprivacy = new LibreriaModelStampe.Model.Schedeprivacy();
            schedaprivacy.NomeAzienda = StrutturaCorrente.NomeAzienda;
            schedaprivacy.NomeEsercizio = StrutturaCorrente.Descrizione;
            schedaprivacy.IndirizzoEsercizio = StrutturaCorrente.IndirizzoEsercizio;
            schedaprivacy.LocalitaEsercizio = StrutturaCorrente.LocalitaEsercizio;
            schedaprivacy.ProgressivoPrenotazione = progressivo;
            schedaprivacy.DescrizionePrenotazione = descrizione;
            schedaprivacy.DataArrivo = DataArriviFiltro.ToShortDateString();
            schedaprivacy.DataPartenza = datapartenza;
            schedaprivacy.Camera = camera;
            schedaprivacy.NomeCompleto = nome;
            schedaprivacy.CameraFiltro = camerafiltro;
            schedaprivacy.Email = email;

            return schedaprivacy;
        }


        #endregion

        #region FunzioniGestioneAnnullamentoArrivi

        /// <summary>
        /// Loads the guests that can be cancelled for the current structure and working date, ticks
        /// every entry of ListaPrenotazioni and opens the cancellation page bound to this view
        /// model. ConfermaAnnullamentoArrivi is expected to follow.
        /// </summary>
        internal void GestioneAnnullamentoArrivi()
        {
            ListaOspitiAnnullamento = provider.CaricaOspitiAnnullabili(StrutturaCorrente.Id, DatiGeneraliHotel.DataLavoro);

            foreach (var item in ListaPrenotazioni)
            {
                item.swSelezionato = true;
            }

            
            InfoPage.VediPage<Arrivi.UCArriviAnnullamento>(ListaUC, this);
        }

        /// <summary>
        /// Toggles every guest in ListaOspitiAnnullamento; there is no view filter on this list.
        /// </summary>
        internal void SelezionaTuttiAnnullamento(bool selezione)
        {
            foreach (var item in ListaOspitiAnnullamento)
            {
                item.swSelezionato = selezione;
            }
        }

        /// <summary>
        /// Yes (the default) confirms with reduction, No still confirms but with rid false, and
        /// only Cancel aborts without touching data.
        /// </summary>
        internal void ConfermaAnnullamentoArrivi()
        {

            var choice = MessageBox.Show("Riduco la/e prenotazione/i?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (choice == MessageBoxResult.Cancel) return;
            bool rid = (choice == MessageBoxResult.Yes);

            // The whole guest list is passed along with the reduction choice, the RO-module flag
            // and the structure id.
            provider.ConfermaAnnullamentoArrivi(ListaOspitiAnnullamento, rid, swModuloAttivoRO, StrutturaCorrente.Id);

            // The page is left before GetPrenotazioni, so the reload shows the list as it is after
            // the cancellation.
            InfoPage.EsciPage(ListaUC);

            GetPrenotazioni();
        }

        /// <summary>
        /// Shows the wait cursor during the synchronous provider call. The cursor goes back to the
        /// arrow only after the user closes the completion message.
        /// </summary>
        internal void CancellaAssegnazione(DateTime datainizio, DateTime datafine)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            provider.CancellaAssegnazione(StrutturaCorrente.Id, datainizio, datafine, DatiGeneraliHotel.DataLavoro);
            MessageBox.Show("Fine cancellazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        #endregion

        #region FunzioniGestioneRecuperoPartiti

        /// <summary>
        /// Opens the page for recovering guests that have already left.
        /// </summary>
        internal void GestioneRecuperoPartiti()
        {
            // The filter texts are cleared only when a view already exists from an earlier call,
            // so a new session starts unfiltered.
            if (ListaOspitiRecuperoView != null)
            {
                NomeFiltro = string.Empty;
                CameraFiltro = string.Empty;
                PrenotazioneFiltro = string.Empty;
            }

            // The list is reloaded on every call, and the view below is rebuilt over the new
            // collection.
            ListaOspitiRecupero = provider.CaricaOspitiRecuperabili(StrutturaCorrente.Id, DatiGeneraliHotel.DataLavoro);

            foreach (var item in ListaPrenotazioni)
            {
                item.swSelezionato = true;
            }

            // SelezionaTuttiRecupero iterates this view, not the raw list, so it follows whatever
            // filter the view applies.
            ListaOspitiRecuperoView = CollectionViewSource.GetDefaultView(ListaOspitiRecupero);

            InfoPage.VediPage<Arrivi.UCArriviRecupero>(ListaUC, this);
        }

        /// <summary>
        /// Filter predicate for the recovery view. The item cast throws for any other type. The
        /// name test is a case-insensitive substring match, and rows whose guest has no record or
        /// no name pass it. The room test is a case-insensitive exact match. The booking test
        /// compares the number's string exactly, so "12" matches 12 but not 120.
        /// </summary>
        private bool ListaOspitiRecuperoViewFiltro(object item)
        {
            Arrivi.Model.Prenotazionicomponenti RiderGSA = (Arrivi.Model.Prenotazionicomponenti)item;
            if (RiderGSA == null) return false;

            if (!string.IsNullOrEmpty(NomeFiltro) && RiderGSA.Anagrafica != null && !string.IsNullOrEmpty(RiderGSA.Anagrafica.RagionprineVane))
                if (!RiderGSA.Anagrafica.RagionprineVane.ToLower().Contains(NomeFiltro.ToLower())) return false;
            if (!string.IsNullOrEmpty(CameraFiltro))
                if (RiderGSA.CameraArrivo.CodiceRisorsa.ToLower() != CameraFiltro.ToLower()) return false;
            if (!string.IsNullOrEmpty(PrenotazioneFiltro))
                if (RiderGSA.NumeroPrenotazione.ToString() != PrenotazioneFiltro) return false;

            return true;
        }

        /// <summary>
        /// Only the items currently in the view are toggled, so a filtered-out guest keeps its
        /// previous selection.
        /// </summary>
        internal void SelezionaTuttiRecupero(bool selezione)
        {
            foreach (Arrivi.Model.Prenotazionicomponenti item in ListaOspitiRecuperoView)
            {
                item.swSelezionato = selezione;
            }
        }

        /// <summary>
        /// The whole ListaOspitiRecupero is sent, not only the filtered view. The page is then left
        /// and the bookings are reloaded.
        /// </summary>
        internal void ConfermaRecuperoPartiti()
        {
            provider.ConfermaRecuperoPartiti(ListaOspitiRecupero);

            InfoPage.EsciPage(ListaUC);

            GetPrenotazioni();
        }

        #endregion

        #region FunzioniGestionePagineSelezioneCamere

        /// <summary>
        /// With the RO module active, success means InviaDatiRO created a card for every room that
        /// lacked one. Otherwise provider.PreCheckin is called with true, and a false result is
        /// reported as a pre-check-in already done.
        /// </summary>
        internal void PreCheckin()
        {
            if (swModuloAttivoRO)
            {
                if (InviaDatiRO(ListaCamereArrivo, PrenotazioneCorrente.Id)) MessageBox.Show("Pre-CheckIn effettuato correttamente");
                else MessageBox.Show("Pre-CheckIn non effettuato");
            }
            else
            {
                if (provider.PreCheckin(PrenotazioneCorrente.Id, ListaCamereArrivo, true)) MessageBox.Show("Pre-CheckIn effettuato correttamente");
                else MessageBox.Show("Pre-CheckIn già effettuato in precedenza");
            }
        }

        /// <summary>
        /// Replaces ListaPrenotazioni with a new sorted collection, so bindings receive a new
        /// instance rather than a reordered one. Code "C" sorts by room, "O" by arrival time, "P"
        /// by end date and any other code by description. The "O" and "P" sorts use the description
        /// as a tie-breaker.
        /// </summary>
        internal void OrdinaPrenotazioni()
        {
            if (ListaPrenotazioni != null && TipoOrdine != null)
            {
                switch (TipoOrdine.Codice)
                {
                    case "C":
                            ListaPrenotazioni = new ObservableCollection<Arrivi.Model.Prenotazioni>(ListaPrenotazioni.OrderBy(x => x.Camera));
                        break;
                    case "O":
                            ListaPrenotazioni = new ObservableCollection<Arrivi.Model.Prenotazioni>(ListaPrenotazioni.OrderBy(x => x.OraArrivo).ThenBy(x => x.Descrizione));
                        break;
                    case "P":
                            ListaPrenotazioni = new ObservableCollection<Arrivi.Model.Prenotazioni>(ListaPrenotazioni.OrderBy(x => x.DataFine).ThenBy(x => x.Descrizione));
                        break;
                    default:
                            ListaPrenotazioni = new ObservableCollection<Arrivi.Model.Prenotazioni>(ListaPrenotazioni.OrderBy(x => x.Descrizione));
                        break;
                }
            }
        }

        #endregion

        #region FunzioniGestionePassanti

        /// <summary>
        /// Prepares a walk-in entry. It refreshes the hotel data and loads the rooms free on the
        /// working date, and stops with a message when there are none.
        /// </summary>
        internal void GestionePassanti(string numerocamera)
        {
            DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();
            ListaCamerePassanti = provider.CaricaCamerePassanti(DatiGeneraliHotel.DataLavoro, StrutturaCorrente.Id);
            if (ListaCamerePassanti.Count() == 0)
            {
                MessageBox.Show("Nessuna camera libera!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            Passante = new Arrivi.Model.Passanti();
            // When both ids are set, IdCanalePassanti overrides IdCanale because it is assigned
            // second; a null or zero id leaves the previous value in place.
            if (!DatiGeneraliHotel.IdCanale.IsNullOrZero()) Passante.IdCanale = DatiGeneraliHotel.IdCanale.Value;
            if (!DatiGeneraliHotel.IdCanalePassanti.IsNullOrZero()) Passante.IdCanale = DatiGeneraliHotel.IdCanalePassanti.Value;
            if (!DatiGeneraliHotel.IdArrangiamentoDefault.IsNullOrZero()) Passante.IdArrangiamento = DatiGeneraliHotel.IdArrangiamentoDefault.Value;
            // The first free room is the default; a given room number replaces it with the room
            // whose Codice matches.
            Passante.IdCamera = ListaCamerePassanti.First().Id;
            if (!string.IsNullOrEmpty(numerocamera)) Passante.IdCamera = ListaCamerePassanti.FirstOrDefault(x=> x.Codice == numerocamera).Id;
            // For license "23" the departure date is not set here; for every other license it
            // defaults to the day after the working date.
            if (InfoGlobali.LicenzaUso != "23") Passante.DataPartenza = DatiGeneraliHotel.DataLavoro.AddDays(1);
            Passante.NumeroOspiti = 1;
            if (InfoGlobali.LicenzaUso == "56") Passante.NumeroOspiti = 2;
            // The arrangement list holds only services of type "A", and the channel list drops the
            // entry with Id 0.
            ListaArrangiamenti = new ObservableCollection<Arrivi.Model.Servizi>(ListaServizi.Where(x => x.htlTipoServizio == "A"));
            ListaCanaliPassanti = new ObservableCollection<Arrivi.Model.Canali>(ListaCanali.Where(x => x.Id != 0));
            InfoPage.VediPage<Arrivi.UCArriviPassanti>(ListaUC, this);
        }

        /// <summary>
        /// Checks in the walk-in prepared by GestionePassanti. The validations run in order, and
        /// any failure shows a message and returns before anything is saved. A departure on the
        /// working day itself passes the date check.
        /// </summary>
        internal void ConfermaEntrataPassante()
        {

            if (Passante.DataPartenza < DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Data partenza non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (String.IsNullOrEmpty(Passante.Descrizione))
            {
                MessageBox.Show("Impostare una descrizione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (Passante.NumeroOspiti == 0)
            {
                MessageBox.Show("Impostare il numero degli ospiti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (Passante.IdArrangiamento == 0)
            {
                MessageBox.Show("Arrangiamento non valido!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Availability is checked from the working day D to the day before departure. A
            // departure on D+2 checks D and D+1, the nights actually occupied.
            if (!provider.ControlloRisorsa(Passante.IdCamera, DatiGeneraliHotel.DataLavoro, Passante.DataPartenza.AddDays(-1)))
            {
                MessageBox.Show("Camera non disponibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The new booking becomes PrenotazioneCorrente; its first detail line's rooms form
            // ListaCamereArrivo, and the first room is ticked for the calls that follow.
            PrenotazioneCorrente = provider.ConfermaEntrataPassante(Passante, DatiGeneraliHotel.DataLavoro);
            ListaCamereArrivo = new ObservableCollection<Arrivi.Model.Prenotazionirisorse>(PrenotazioneCorrente.ListaDettaglio.First().ListaCamere);
            ListaCamereArrivo.First().swSelezionato = true;

            //Inserimento sulla tabella EntrateCamere
            if (AbilitaPrecheckin()) { 
                provider.PreCheckin(PrenotazioneCorrente.Id, ListaCamereArrivo); 
            }
            provider.EntrataCamere(ListaCamereArrivo);
            provider.CheckStato(PrenotazioneCorrente);

            // The RO card result is not checked here; a failure shows only the message from
            // InviaDatiRO.
            if (swModuloAttivoRO) InviaDatiRO(ListaCamereArrivo, PrenotazioneCorrente.Id);
            // The privacy list is reset to hold just this booking, already ticked, so
            // StampaSchedePrivacy prints only its forms.
            ListaPrenotazioniPrivacy = new ObservableCollection<Arrivi.Model.Prenotazioni>();
            PrenotazioneCorrente.swSelezionato = true;
            ListaPrenotazioniPrivacy.Add(PrenotazioneCorrente);

            // Only the first arrival room is sent: to PassportScan when swPassportscan is set, and
            // otherwise to FacileCheckin when an owner id exists.
            if (AbilitaServiziScansione())
            {
                if (swPassportscan)
                {
                    Arrivi.Model.ElencoPassportScan ElencoPassportScan = new ElencoPassportScan();
                    ElencoPassportScan.IdPrenotazione = PrenotazioneCorrente.Id;
                    ElencoPassportScan.Selezionata = false;
                    ElencoPassportScan.IdRisorsa = ListaCamereArrivo.First().IdRisorsa;
                    ElencoPassportScan.Descrizione = ListaCamereArrivo.First().CodiceRisorsa;
                    // The expected total is the guests already assigned plus those still to
                    // assign.
                    ElencoPassportScan.TotaleOspiti = ListaCamereArrivo.First().OspitiAssegnati + ListaCamereArrivo.First().OspitiDaAssegnare;
                    // Components are created before they are read back, so the scan service
                    // receives the current guest list for the room.
                    provider.CreaComponenti(ListaCamereArrivo.First().Id);
                    ListaCamereArrivo.First().ListaComponenti = provider.GetComponentiPassportScan(ListaCamereArrivo.First().Id);
                    if (LoginPassportScan())
                    {
                        if (!SendDataToPassportScan(ElencoPassportScan, ListaCamereArrivo.First()))
                            MessageBox.Show("Errore sincronizzazione con PassportScan");
                    }
                }
                else
                {
                    // The owner id comes from InterfacciamentoScansioneDoc when that object
                    // exists, and otherwise from the hotel data; a null or zero id skips the send.
                    int? ownerpassportscan = InterfacciamentoScansioneDoc != null ? InterfacciamentoScansioneDoc.owneridFacileCheckin : DatiGeneraliHotel.owneridFacileCheckin;
                    if (!ownerpassportscan.IsNullOrZero())
                    {
                        LibreriaWS.Models.FacileCheckin.requestinsertprenotazioni request = new LibreriaWS.Models.FacileCheckin.requestinsertprenotazioni();
                        request.type = "Set";
                        LibreriaWS.Models.FacileCheckin.insertprenotazioni prenotazione = new LibreriaWS.Models.FacileCheckin.insertprenotazioni();
                        prenotazione.owner_id = ownerpassportscan.Value;
                        prenotazione.reservationID = PrenotazioneCorrente.Id;
                        prenotazione.reservationFullName = prenotazionecorrente.Descrizione;
                        prenotazione.accommodationId = ListaCamereArrivo.First().CodiceRisorsa;
                        prenotazione.from = prenotazionecorrente.DataInizio;
                        prenotazione.to = prenotazionecorrente.DataFine;
                        // Guests already holding a police form are subtracted: 2 assigned + 1 to
                        // assign − 1 with a form gives ExpectedPax 2.
                        prenotazione.ExpectedPax = (ListaCamereArrivo.First().OspitiAssegnati + ListaCamereArrivo.First().OspitiDaAssegnare) - ListaCamereArrivo.First().OspitiConSchedaPS;
                        request.data = new List<LibreriaWS.Models.FacileCheckin.insertprenotazioni>() { prenotazione };
                        provider.CreaComponenti(ListaCamereArrivo.First().Id);
                        // The async send runs on the thread pool, and .Result blocks the UI thread
                        // until the response string arrives.
                        string response = Task.Run(async () => await SendDataToFacileCkeckin(request)).Result;

                        LibreriaWS.Models.FacileCheckin.responseinsertprenotazioni responsedeserialize = JsonConvert.DeserializeObject<LibreriaWS.Models.FacileCheckin.responseinsertprenotazioni>(response);

                        // Only status 200 maps the returned facileId to the room; any other status
                        // shows the service's message together with the booking and the room.
                        if (responsedeserialize.statusCode == 200)
                        {
                            provider.MappaFacileCheckin(ListaCamereArrivo.First().Id, responsedeserialize.data.facileId);
                        }
                        else
                        {
                            MessageBox.Show("Errore invio dati prenotazione " + PrenotazioneCorrente.Descrizione + ", camera" + ListaCamereArrivo.First().CodiceRisorsa + " : " + responsedeserialize.message);
                        }
                    }
                }
            }
            // The print question defaults to Yes; No skips printing but does not stop the checkout
            // flow.
            if (MessageBox.Show("Vuoi la stampa della scheda per la privacy?", InfoGlobali.TitoloMessaggio,
               MessageBoxButton.YesNo,
               MessageBoxImage.Question,
               MessageBoxResult.Yes) == MessageBoxResult.Yes)
                StampaSchedePrivacy();

            // swesterno is set by EntrataOspitiEsterno. When the page was opened from outside, the
            // main pages are refreshed and the page is closed; otherwise the page is left and the
            // bookings are reloaded.
            if (swesterno)
            {
                MainWindow.RefreshPages();
                //Esco dalla pagina se è stata richiamata dall'esterno
                InfoGlobali.ChiudiPagina("Arrivi");
            }
            else
            {
                InfoPage.EsciPage(ListaUC);
                GetPrenotazioni();
            }
        }

        /// <summary>
        /// Issues door cards through the "RO" interface and returns true, doing nothing, when no
        /// interface config exists for the structure. Rooms that already have a card for this
        /// booking on the working date are skipped. A failed card sets the result to false, but the
        /// remaining rooms are still processed.
        /// </summary>
        private bool InviaDatiRO(ObservableCollection<Arrivi.Model.Prenotazionirisorse> listaCamereArrivo, int idprenotazione)
        {
            bool result = true;
            var xml = provider.GetInterfacciamento(StrutturaCorrente.Id, "RO");
            if (xml == null)
                return true;
            foreach (var camera in listaCamereArrivo)
            {
                //Controllo se esiste già una carta per la camera corrette '
                //se si non faccio nulla altrimenti richiamo la model ed eseguo l'operazione 
                if (!provider.CercaCartaCamera(idprenotazione, camera.IdRisorsa, DatiGeneraliHotel.DataLavoro))
                {
                    LibreriaWS.Models.AirventRequest airventRequest = new LibreriaWS.Models.AirventRequest();
                    airventRequest.IndirizzoIP = xml.ROIndirizzoIP;
                    airventRequest.Porta = xml.ROPorta.Value;
                    // The provider fills the rest of the request, including the Camera and Nome
                    // fields shown in the prompt below.
                    provider.RecuperaDatiRO(airventRequest, camera);
                    // The operator is asked to insert the card before the blocking call, so the
                    // device has a card to write.
                    MessageBox.Show("Inserire nuova carta Camera : " + airventRequest.Camera + " - " + airventRequest.Nome, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    var res = Task.Run(async () => await LibreriaWS.Sender.AirventAddLog(airventRequest)).Result;
                    if (res.Success)
                    {
                        // The returned card id is stored as text in a new card record only after a
                        // successful call.
                        airventRequest.IdCarta = res.Id.ToString();
                        provider.CreaCarta(airventRequest);
                    }
                    else
                    {
                        MessageBox.Show("Carta non attivata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        result = false;
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Entry point for checking guests in from outside this page. It does nothing when the
        /// module is inactive and marks the session as external.
        /// </summary>
        public void EntrataOspitiEsterno(int idprenotazione, int idrisorsa, DateTime dataarrivo)
        {
            if (!swModuloAttivo) return;
            bool swassegna = true;
            swesterno = true;
            Arrivi.Model.Prenotazionirisorse prenotazionerisorsa = null;
            Arrivi.Model.Prenotazioni prenotazioneesterna = provider.GetDatiPrenotazione(idprenotazione, dataarrivo);
            // The single-room question appears only when some detail line has more than one room.
            // Yes or closing keeps the single-room path, No checks in every room through
            // EntrataOspiti, and Cancel aborts.
            if (prenotazioneesterna.ListaDettaglio.FirstOrDefault(x => x.ListaCamere.Count > 1) != null)
            {
                var choice = MessageBox.Show("Singola camera?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
                switch (choice)
                {
                    case MessageBoxResult.Cancel:
                        return;
                    case MessageBoxResult.No:
                        swassegna = false;
                        break;
                }
            }
            if (swassegna)
            {
                // Takes the first room whose IdRisorsa matches; the outer break exits as soon as
                // the inner loop has found one.
                foreach (var itemd in prenotazioneesterna.ListaDettaglio)
                {
                    foreach (var itemr in itemd.ListaCamere)
                    {
                        if (itemr.IdRisorsa == idrisorsa)
                        {
                            prenotazionerisorsa = itemr;
                            break;
                        }
                    }
                    if (prenotazionerisorsa != null)
                    {
                        break;
                    }
                }
                // The current booking and an arrival list holding just that room are set before
                // EntrataSingoli runs.
                PrenotazioneCorrente = prenotazioneesterna;
                ListaCamereArrivo = new ObservableCollection<Arrivi.Model.Prenotazionirisorse>();
                ListaCamereArrivo.Add(prenotazionerisorsa);
                EntrataSingoli(prenotazionerisorsa);
            }
            else EntrataOspiti(prenotazioneesterna);
        }

        #endregion

        #region FunzioniGestioneDettagli

        /// <summary>
        /// Loads the booking details using every current filter value together with the arrival
        /// date filter.
        /// </summary>
        internal ObservableCollection<Arrivi.Model.DettagliPrenotazione> CaricaDettagli()
        {
            return provider.GetDettagliPrenotazioni(StrutturaCorrente.Id, DataArriviFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro, ListaStatoFiltro);
        }
        #endregion
    }
}
