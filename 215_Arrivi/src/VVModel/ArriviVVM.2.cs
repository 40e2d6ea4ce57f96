/*
 * Backs the hotel arrivals screen: the constructor loads lookup lists, sets default filters,
 * orderings and the current structure, loads the day's bookings and builds the commands. Check-in
 * starts from EntrataOspiti, which runs ControlloEntrataOspiti and opens the management page.
 * ConfermaEntrataCamere then re-reads the booking and checks locks, departures and rooming before
 * it gathers the guests and opens the check-in page. EntrataOspitiMultipliCamere enters every
 * selected booking at once. These steps share ListaCamereArrivo and PrenotazioneCorrente, so each
 * path clears or rebuilds the room list before it uses it.
 */
using Arrivi.Model;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Arrivi.DataAccess;
using Libreria.GestioneTabelle;
using LibreriaWS;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {
        internal bool swesterno = false;
        private Visibility visibilitascheda = Visibility.Visible;
        /// <summary>
        /// GetPrenotazioni reads StrutturaCorrente, DataArriviFiltro and ListaStatoFiltro, so it is
        /// called only after all three are set; the commands, column widths and module flags come
        /// last because they depend on the hotel data and interface records loaded above.
        /// </summary>
        public ArriviVVM(ArriviProvider provider)
        {
            this.provider = provider;
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.None);
            ListaTipologiaRid = GestoreTabelle.GetTabelle(19, OrdineTabelle.Ordine, ValoreNullo.None);
            ListaClifor = this.provider.GetClifor();
            ListaAnagrafica = GestioneAnagraficaProvider.GetAnagrafiche();
            ListaCanali = this.provider.GetCanali("C");
            ListaMercati = this.provider.GetCanali("M");
            ListaColori = this.provider.GetColori();
            ListaStatoCompleta = GestoreTabelle.GetTabelle("STATOPRENOT");
            ListaNotePrenotazione = this.provider.GetAnnotazioni((int)AnnotazioneCollegata.Prenotazioni, "PE");
            ListaNoteConto = this.provider.GetAnnotazioni((int)AnnotazioneCollegata.Prenotazioni, "CO");
            ListaNoteRistorante = this.provider.GetAnnotazioni((int)AnnotazioneCollegata.Prenotazioni, "RI");
            ListaNoteGovernante = this.provider.GetAnnotazioni((int)AnnotazioneCollegata.Prenotazioni, "GO");
            ListaPreparazioneCamere = this.provider.GetAnnotazioni((int)AnnotazioneCollegata.Prenotazioni, "PC");
            ListaTipiPasto = GestoreTabelle.GetTabelle("TIPIPASTI", OrdineTabelle.OrdinePerCodice, ValoreNullo.None);
            // Only resource types with Tipo "C" are offered as room types; rooms are sorted by
            // Ordine, then by Codice.
            ListaTipologieCamere = new ObservableCollection<Tipologierisorse>(this.provider.GetTipologie().Where(x => x.Tipo == "C"));
            ListaCamere = new ObservableCollection<Risorse>(this.provider.GetCamere().OrderBy(o => o.Ordine).ThenBy(t => t.Codice));
            ListaComuni = RicercaComuneProvider.ListaComuni;
            // The status filter is the full status table without "CC", with CO, AC and OP ticked
            // at start; First throws if any of those three codes is missing from the table.
            ListaStatoFiltro = new ObservableCollection<Tabelle>(ListaStatoCompleta.Where(x => x.Codice != "CC"));
            ListaStatoFiltro.First(x => x.Codice == "CO").Selezionato = true;
            ListaStatoFiltro.First(x => x.Codice == "AC").Selezionato = true;
            ListaStatoFiltro.First(x => x.Codice == "OP").Selezionato = true;
            ListaAddebito = GestoreTabelle.GetTabelle("ADDEBITOHOTEL", OrdineTabelle.None);
            // Fixed charge bases: per room (C), per person (P), then the counts "1" to "9".
            ListaTipiAddebito = new ObservableCollection<Tabelle>();
            ListaTipiAddebito.Add(new Tabelle { Codice = "C", Descrizione = "CAMERA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "P", Descrizione = "PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "1", Descrizione = "1 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "2", Descrizione = "2 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "3", Descrizione = "3 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "4", Descrizione = "4 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "5", Descrizione = "5 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "6", Descrizione = "6 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "7", Descrizione = "7 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "8", Descrizione = "8 PERSONA" });
            ListaTipiAddebito.Add(new Tabelle { Codice = "9", Descrizione = "9 PERSONA" });

            ListaOrdine = new ObservableCollection<Tabelle>();
            ListaOrdine.Add(new Tabelle { Codice = "C", Descrizione = "CAMERA" });
            ListaOrdine.Add(new Tabelle { Codice = "A", Descrizione = "ALFABETICA" });
            ListaOrdine.Add(new Tabelle { Codice = "O", Descrizione = "ORA ARRIVO" });
            ListaOrdine.Add(new Tabelle { Codice = "P", Descrizione = "DATA PARTENZA" });
            // Index 1 makes ALFABETICA the on-screen order and index 0 makes CAMERA the print
            // order, so reordering the Add calls above changes these defaults.
            TipoOrdine = ListaOrdine[1];
            TipoOrdineStampa = ListaOrdine[0];

            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle { Codice = "A", Descrizione = "ARRIVI" });
            ListaTipiStampa.Add(new Tabelle { Codice = "D", Descrizione = "DETTAGLIO" });
            ListaTipiStampa.Add(new Tabelle { Codice = "T", Descrizione = "TIPOLOGIA" });
            ListaTipiStampa.Add(new Tabelle { Codice = "N", Descrizione = "NOTE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "E", Descrizione = "ELENCO CAMERE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "V", Descrizione = "DETTAGLIO PER VOLO" });
            ListaTipiStampa.Add(new Tabelle { Codice = "B", Descrizione = "DETTAGLIO CON NOTE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "R", Descrizione = "ARRIVI PER RISORSA" });
            // The print type starts at ARRIVI, the first entry.
            TipoStampa = ListaTipiStampa[0];
            DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();
            ListaServizi = this.provider.GetServizi();
            ListaRepartiCompleta = this.provider.GetReparti();
            // The arrivals date filter starts at the hotel's working date.
            DataArriviFiltro = DatiGeneraliHotel.DataLavoro;
            ListaStrutture = this.provider.CaricaStrutture();
            // "TUTTE" with Id 0 is appended only when there is more than one structure, so it is
            // never the entry picked at index 0; an empty list makes the index below throw.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive { Id = 0, Descrizione = "TUTTE" });
            StrutturaCorrente = ListaStrutture[0];
            // Both interface records are read for the first structure in the list, before
            // StrutturaCorrente may be switched to the global structure below, so they keep the
            // first structure's id.
            InterfacciamentoTV = provider.GetInterfacciamento(StrutturaCorrente.Id, "TV");
            InterfacciamentoScansioneDoc = provider.GetInterfacciamento(StrutturaCorrente.Id, "SD");
            // The global structure id is used only when it is not null or zero and matches an
            // entry in the list; otherwise the first entry stays current.
            if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaCorrente = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            // Bookings are loaded with the filters set above and then ordered before the screen
            // first shows them.
            GetPrenotazioni();
            OrdinaPrenotazioni();
            // The pre-check-in and URW repeat commands are enabled by their predicates, while the
            // scan command is always enabled.
            PrecheckinCommand = new DelegateCommand(o => PreCheckin(), o => AbilitaPrecheckin());
            InUrWCommand = new DelegateCommand(o => RipetiCheckinURW(), o => AbilitaRipetiURW());
            PassportScanCommand = new DelegateCommand(o => InviaServizioScansione(), o => true);
            // The column is hidden (width 0) only when there is no TV interface and the pay-TV
            // flag is not true, with null counting as false; for example no interface and swPayTV
            // null gives 0, and either one present gives 75.
            OutCodeWidth = InterfacciamentoTV == null && !(DatiGeneraliHotel.swPayTV ?? false) ? 0 : 75;
            // Module 60 is checked against today's date, not the working date, and a null answer
            // counts as off.
            swscansione = Libreria.Varie.controlloattivazionemodulo(60, DateTime.Today).GetValueOrDefault();
            swMassivoPassportScan = Visibility.Hidden;
            if (swscansione)
            {
                DescrizioneInvioScansione = swPassportscan ? "Invio PassPortScan" : "Invio FacileCheckin";
                // By operator precedence this is !((swPassportscan && !debug && licence not in the
                // four listed) || licence == "787"); the bulk button shows, for example, when
                // swPassportscan is false and the licence is not "787", and stays hidden for
                // licence "787" in every case.
                if (!(swPassportscan && (!InfoGlobali.ModalitaDebug && (InfoGlobali.LicenzaUso != "990") && (InfoGlobali.LicenzaUso != "268") && (InfoGlobali.LicenzaUso != "94") && (InfoGlobali.LicenzaUso != "1062"))
                    || InfoGlobali.LicenzaUso == "787"))
                    swMassivoPassportScan = Visibility.Visible;
            }
            // For these four licences the send-scan column width is set to 0; for any other
            // licence it is left untouched here.
            if (InfoGlobali.LicenzaUso == "990"
                || InfoGlobali.LicenzaUso == "268"
                || InfoGlobali.LicenzaUso == "1062"
                || InfoGlobali.LicenzaUso == "787"
                )
                SendPassportScanWidth = 0;
            // Reads the module flags last, against the working date loaded above.
            ControlloAttivazioneHotel();
        }


        /// <summary>
        /// Repeating the URW check-in is allowed when a TV interface exists or the hotel has a
        /// non-empty URW id.
        /// </summary>
        private bool AbilitaRipetiURW() => InterfacciamentoTV != null || !string.IsNullOrEmpty(DatiGeneraliHotel.IdURW);

        private void RipetiCheckinURW() => RipetiCheckinURW(null);
        /// <summary>
        /// With a room number the dialog is skipped and only that room is resent; with null or
        /// empty, the current structure's rooms are loaded into prenotazionipassportscan, the
        /// dialog is shown over this view model, and the Descrizione of each row marked Selezionata
        /// becomes the room list.
        /// </summary>
        private void RipetiCheckinURW(string numerocamera)
        {
            List<string> camere = new();
            if (!string.IsNullOrEmpty(numerocamera))
            {
                camere = new() { numerocamera };
            }
            else
            {
                prenotazionipassportscan = provider.caricatuttecamere(StrutturaCorrente.Id);
                WPFPassportScan wPFPassportScan = new WPFPassportScan(this)
                {
                    WindowStartupLocation = WindowStartupLocation.CenterScreen
                };
                var flag = wPFPassportScan.ShowDialog();
                // ShowDialog returns bool?, so both cancel (false) and a closed window (null) stop
                // without resending.
                if (flag != true) return;
                camere = prenotazionipassportscan.Where(x => x.Selezionata).Select(x => x.Descrizione).ToList();
            }
            // Nothing selected means nothing to resend and no message.
            if (camere.Count == 0) return;

            // Each room is resent on bridator own. The booking's IdTabella becomes the resource id of a
            // one-item room list. A room with no booking to resend shows bridator own message, and the
            // loop moves on to the next room.
            foreach (var camera in camere)
            {
                var prenotazione = provider.getPrenotazioneDaReinviareURW(camera);
                if (prenotazione != null)
                {
                    PreCheckinURW(prenotazione.Id, new ObservableCollection<Prenotazionirisorse> { new Prenotazionirisorse { IdRisorsa = prenotazione.IdTabella } });
                }
                else
                    MessageBox.Show("Nessuna prenotazione per cui ripetere il checkin per la camera " + camera);
            }
        }
        /// <summary>
        /// swPassportscan chooses which of the two scan services receives the data.
        /// </summary>
        private void InviaServizioScansione()
        {
            if (swPassportscan) InviaPassportScan();
            else InviaFacileCheckin();
        }
        /// <summary>
        /// swModuloAttivo is reset to true and cleared only when the module 6 check returns false,
        /// so a null answer leaves it on; swModuloAttivoRO is only ever set to true here, when
        /// module 87 is active, and a null answer leaves it unchanged.
        /// </summary>
        void ControlloAttivazioneHotel()
        {
            swModuloAttivo = true;
            if (Libreria.Varie.controlloattivazionemodulo(6, DatiGeneraliHotel.DataLavoro) == false)
                swModuloAttivo = false;
            if (Libreria.Varie.controlloattivazionemodulo(87, DatiGeneraliHotel.DataLavoro) ?? false)
                swModuloAttivoRO = true;
        }

        /// <summary>
        /// Pre-check-in is allowed when any of the building automation, switchboard or pay-TV flags
        /// is true, or when the scan interface or the hotel has a non-empty URW id; a missing scan
        /// interface counts as having no id.
        /// </summary>
        public bool AbilitaPrecheckin() => DatiGeneraliHotel.swBuildingAutomation == true
                                   || DatiGeneraliHotel.swCentralinoAttivo == true
                                   || DatiGeneraliHotel.swPayTV == true
                                   || !string.IsNullOrEmpty(InterfacciamentoScansioneDoc?.IdURW)
                                   || !string.IsNullOrEmpty(DatiGeneraliHotel.IdURW);
        internal void GetPrenotazioni()
        {
            // While ListaStatoFiltro is null no query runs and ListaPrenotazioni keeps its
            // previous value.
            if (ListaStatoFiltro == null) return;
            ListaPrenotazioni = provider.GetPrenotazioni(StrutturaCorrente.Id, DataArriviFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro, ListaStatoFiltro);
        }
        internal void GetPrenotazioniPrivacy()
        {
            // Uses the same filters as GetPrenotazioni except the status list, and has no null
            // guard.
            ListaPrenotazioniPrivacy = provider.GetPrenotazioniPrivacy(StrutturaCorrente.Id, DataArriviFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro);
        }

        public void Refresh()
        {
            GetPrenotazioni();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // The event is raised only when at least one handler is attached.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #region Metodi Internal

        internal void EntrataOspiti(Prenotazioni prenotazioni)
        {
            // Cleared first because ControlloEntrataOspiti appends to the list instead of
            // replacing it; the management page opens only when the check passes.
            ListaCamereArrivo = [];
            if (!ControlloEntrataOspiti(prenotazioni))
                return;

            InfoPage.VediPage<UCArriviGestione>(ListaUC, this);
        }
        internal void EntrataOspitiMultipliCamere()
        {
            // Unlike the single-booking path, bookings are not re-read or checked for unassigned
            // rooms here; each selected booking's rooms go straight to pre-check-in and entry.
            foreach (var prenotazione in ListaPrenotazioni.Where(z => z.swSelezionato))
            {
                // Rebuilt for every booking, so each booking's pre-check-in, entry and RO calls
                // receive only its own rooms, sorted by CodiceRisorsa and all selected.
                ListaCamereArrivo = [];
                foreach (var dettaglio in prenotazione.ListaDettaglio)
                    ListaCamereArrivo = new ObservableCollection<Prenotazionirisorse>(ListaCamereArrivo.Concat(dettaglio.ListaCamere));
                ListaCamereArrivo = new ObservableCollection<Prenotazionirisorse>(ListaCamereArrivo.OrderBy(o => o.CodiceRisorsa));
                foreach (var item in ListaCamereArrivo)
                    item.swSelezionato = true;
                // The provider pre-check-in is used unless a TV interface exists with a URW id
                // (bridator own or the hotel's) and a non-empty Hoau auth token.
                if (!(InterfacciamentoTV != null && (!string.IsNullOrEmpty(InterfacciamentoTV.IdURW) || !string.IsNullOrEmpty(DatiGeneraliHotel.IdURW))) || string.IsNullOrEmpty(InterfacciamentoTV.authTokenHoau))
                    provider.PreCheckin(prenotazione.Id, ListaCamereArrivo);
                else
                {
                    if (InterfacciamentoTV == null || InterfacciamentoTV != null && string.IsNullOrEmpty(InterfacciamentoTV.IdURW) && string.IsNullOrEmpty(DatiGeneraliHotel.IdURW))
                        PreCheckinURW(prenotazione.Id, ListaCamereArrivo);
                    // The Hoau pre-check-in runs whenever the TV interface has a non-empty Hoau
                    // user id, independently of the URW call above.
                    if (InterfacciamentoTV != null && (!string.IsNullOrEmpty(InterfacciamentoTV.userIdHoau)))
                        PreCheckinHoau(prenotazione.Id, ListaCamereArrivo);
                }
                // Room entry, the booking status check and, when the RO module is on, the RO send
                // run after whichever pre-check-in branch was taken.
                provider.EntrataCamere(ListaCamereArrivo);
                provider.CheckStato(prenotazione);
                if (swModuloAttivoRO) InviaDatiRO(ListaCamereArrivo, prenotazione.Id);
            }
        }
        internal bool EntrataOspitiMultipli()
        {
            ListaCamereArrivo = [];
            // All stops at the first failing booking, and the list is cleared only once, so rooms
            // accumulate across bookings; with bookings A (valid) and B (rooms unassigned) the
            // result is false and the list holds A's rooms. With no booking selected the result is
            // true.
            return ListaPrenotazioni.Where(z => z.swSelezionato).All(ControlloEntrataOspiti);
        }

        private bool ControlloEntrataOspiti(Prenotazioni prenotazioni)
        {
            bool ok = true;
            // A booking with any unassigned room is refused before it is re-read.
            if (prenotazioni.CamereNonAssegnate != 0)
            {
                MessageBox.Show("Completare l'assegnazione delle camere!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                return false;
            }

            // The booking is re-read with the current date and status filters; a null result is
            // reported as a check-in made from another workstation.
            PrenotazioneCorrente = provider.RileggiPrenotazione(prenotazioni.Id, DataArriviFiltro, ListaStatoFiltro);
            if (PrenotazioneCorrente == null)
            {
                MessageBox.Show("Check-in effettuato da altra postazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                return false;
            }
            // On success PrenotazioneCorrente holds the re-read booking, and its rooms from every
            // detail line are appended, sorted by CodiceRisorsa and all marked selected.
            foreach (var dettaglio in PrenotazioneCorrente.ListaDettaglio)
                ListaCamereArrivo = new ObservableCollection<Prenotazionirisorse>(ListaCamereArrivo.Concat(dettaglio.ListaCamere));
            ListaCamereArrivo = new ObservableCollection<Prenotazionirisorse>(ListaCamereArrivo.OrderBy(o => o.CodiceRisorsa));
            foreach (var item in ListaCamereArrivo)
                item.swSelezionato = true;
            return ok;
        }



        /// <summary>
        /// Sets the selection flag on every arrival room, which decides which rooms contribute
        /// guests in ConfermaEntrataCamere.
        /// </summary>
        internal void SelezionaTutto(bool selezione)
        {
            foreach (var item in ListaCamereArrivo)
            {
                item.swSelezionato = selezione;
            }
        }
        internal void ConfermaEntrataCamere()
        {
            // The booking is re-read again in case another workstation checked it in after the
            // management page opened; if so, the page is closed and the list reloaded.
            PrenotazioneCorrente = provider.RileggiPrenotazione(PrenotazioneCorrente.Id, DataArriviFiltro, ListaStatoFiltro);
            if (PrenotazioneCorrente == null)
            {
                MessageBox.Show("Check-in effettuato da altra postazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                InfoPage.EsciPage(ListaUC);
                GetPrenotazioni();
                return;
            }


            // A table in use shows the lock details, while a function in use asks the user to
            // close that booking first; in both cases nothing else runs.
            var StaLock = Lock.IsLocked("Prenotazioni", PrenotazioneCorrente.Id);
            if (StaLock == StatoLock.TABELLA_IN_USO || StaLock == StatoLock.FUNZIONE_IN_USO)
            {
                if (StaLock == StatoLock.FUNZIONE_IN_USO)
                    MessageBox.Show("Attenzione bisogna chiudere prima la prenotazione interessata.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                else
                    MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            // Pre-check-in runs on every arrival room, selected or not, before the departure and
            // rooming checks, so it has already happened if either check stops the flow.
            if (AbilitaPrecheckin())
            {
                provider.PreCheckin(PrenotazioneCorrente.Id, ListaCamereArrivo);
            }
            // The rooms must already be freed as of the working date.
            if (!provider.ControlloPartenza(DatiGeneraliHotel.DataLavoro, ListaCamereArrivo))
            {
                MessageBox.Show("Camera non liberata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (!provider.ControlloRooming(PrenotazioneCorrente.Id))
            {
                MessageBox.Show("ATTENZIONE! Rooming senza attribuzione camere!", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                return;
            }
            // Only selected rooms contribute guests. Each guest keeps a link to bridator room and
            // starts selected.
            ListaComponenti = [];
            foreach (var cam in ListaCamereArrivo.Where(x => x.swSelezionato))
            {
                foreach (var com in cam.ListaComponenti)
                {
                    com.CameraArrivo = cam;
                    ListaComponenti.Add(com);
                    if (com.Anagrafica != null)
                    {
                        // Citizenship and document issue place codes are turned into descriptions
                        // only when they are not empty.
                        if (!string.IsNullOrEmpty(com.Anagrafica.Cittadinanza))
                            com.Anagrafica.DescrizioneCittadinanza = GestioneAnagrafica.Varie.DescrizioneComune(com.Anagrafica.Cittadinanza);
                        if (!string.IsNullOrEmpty(com.Anagrafica.DocumentoLuogoRilascio))
                            com.Anagrafica.DescrizioneLuogoRilascio = GestioneAnagrafica.Varie.DescrizioneComune(com.Anagrafica.DocumentoLuogoRilascio);
                    }
                    com.swSelezionato = true;
                }
            }
            // The occupant update runs only for licence "615" and only when the booking has a
            // voucher.
            if (InfoGlobali.LicenzaUso == "615" && !string.IsNullOrEmpty(PrenotazioneCorrente.Voucher))
                AggiornaOccupantiMrPreno();
            // The check-in page opens with ListaComponenti already filled from the selected rooms.
            Libreria.InfoPage.CambiaPage<UCArriviCheckin>(ListaUC, this);
        }
        #endregion

    }

}
