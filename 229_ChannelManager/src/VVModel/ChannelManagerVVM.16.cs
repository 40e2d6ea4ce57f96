/*
 * Keeps a hotel's room availability and rates in step with a remote SOAP booking service, and
 * brings that service's bookings into the local store. The send path walks the selected room types
 * and dates and merges consecutive days with an equal value into periods. It posts each period
 * with the shared token TokenSolTourism. The receive path lists bookings and inserts new ones with
 * their detail rows, charges and guest record, or cancels the local copy, then reports each
 * booking back as imported. Every method works on the partial class's shared state: provider,
 * Parametri, Parametriinvio, the Resoconto report text and the swnuoveoperazioni flag.
 */
using System;
using Libreria;
using LibreriaWS;
using System.Data;
using Controlli.FinestreGenerali;
using System.Linq;
using System.Data.SqlTypes;
using System.ComponentModel;
using System.Collections.Generic;
using Model = ChannelManager.Model;
using ChannelManager.Model;
using Libreria.Funzioni;
using LibreriaHotel.Model;
using LibreriaWS.wssoltourism;
using System.Collections.ObjectModel;
using System.Windows;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds availability periods for each selected room type over DataInizio..DataFine and
        /// sends them, then builds and sends price periods for the selected rate lists. Returns the
        /// ok flag.
        /// </summary>
        private bool InvioParametriSolTourism()
        {
            // This client comes from the EndPoints factory, while the other methods here construct
            // pmsSoapClient directly with the pmsSoap configuration.
            pmsSoapClient ws = EndPoints.CreaIstanzaWSSoltourism();
            // CodiceHotel must be an integer string. Convert.ToInt32 throws FormatException
            // otherwise, and nothing in this method catches it.
            var IDFornitoreOspite = Convert.ToInt32(Parametri.CodiceHotel);
            bool ok = true;
            // Collects periods for all types together. Each entry is a run of days with the same
            // room count for one channel type id.
            var listadisponibilita = new ObservableCollection<PeriodoDisponibilita>();

            if (Parametriinvio.ListaTipologie.Where(x => x.Selezione).Count() > 0)
            {
                foreach (var tipologia in Parametriinvio.ListaTipologie.Where(x => x.Selezione))
                {
                    // The loop is inclusive of DataFine and advances one calendar day per pass.
                    for (var giorno = Parametriinvio.DataInizio; giorno <= Parametriinvio.DataFine; giorno = giorno.AddDays(1))
                    {
                        var disp = provider.CaricaCamereContratto(Parametriinvio.ListinoDisponibilita.Id, tipologia.Id, giorno);
                        // Picks the latest period of the same channel type that started before
                        // this day, which is the run still open. For counts 5,5,3,3 on days 1..4:
                        // day 1 opens a period with count 5, day 2 matches it, day 3 closes it at
                        // day 2 and opens one with count 3, and day 4 matches that.
                        var dispprecedente = listadisponibilita.Where(w => w.IdTipologia == tipologia.IdChannelManager && w.DataInizio < giorno).OrderByDescending(o => o.DataInizio).FirstOrDefault();
                        if (dispprecedente == null || dispprecedente.NumeroCamere != disp)
                        {
                            if (dispprecedente != null && dispprecedente.NumeroCamere != disp)
                                dispprecedente.DataFine = giorno.AddDays(-1);

                            // A new period provisionally runs to DataFine, so the final run needs
                            // no closing step after the loop.
                            dispprecedente = new PeriodoDisponibilita();
                            dispprecedente.IdTipologia = tipologia.IdChannelManager;
                            dispprecedente.NumeroCamere = disp;
                            dispprecedente.DataInizio = giorno;
                            dispprecedente.DataFine = Parametriinvio.DataFine;
                            listadisponibilita.Add(dispprecedente);
                        }
                    }
                }
            }

            // Sends one call per period, and the returned string is not examined.
            // IdTipologia.Value throws InvalidOperationException when the type has no channel id.
            foreach (var disp in listadisponibilita)
            {
                var res = ws.SetDisponibilità(IDFornitoreOspite, TokenSolTourism, disp.IdTipologia.Value, disp.NumeroCamere, disp.DataInizio, disp.DataFine);
            }

            if (ok)
            {
                // Uses the same run-merging as availability, keyed on Prezzo1 instead of the room
                // count.
                var listaprezzi = new ObservableCollection<PeriodoTariffe>();
                if (Parametriinvio.ListaListini.Where(x => x.Selezione).Count() > 0)
                {
                    // Days form the outer loop, then lists, types and price rows. The lookup
                    // matches only on type channel id and start date, so rows from every selected
                    // list for one type feed a single chain of periods.
                    for (var giorno = Parametriinvio.DataInizio; giorno <= Parametriinvio.DataFine; giorno = giorno.AddDays(1))
                    {
                        foreach (var listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
                        {
                            foreach (var tipologia in Parametriinvio.ListaTipologie.Where(x => x.Selezione))
                            {
                                var prezzi = provider.CaricaprezziListino(listino.Id, tipologia.Id, giorno);
                                foreach (var prezzo in prezzi)
                                {
                                    // Prezzo1.Value throws InvalidOperationException if a price
                                    // row has no first price.
                                    var prez = prezzo.Prezzo1.Value;
                                    var prezzoprecedente = listaprezzi.Where(w => w.IdTipologia == tipologia.IdChannelManager && w.DataInizio < giorno).OrderByDescending(o => o.DataInizio).FirstOrDefault();
                                    if (prezzoprecedente == null || prezzoprecedente.Valore != prez)
                                    {
                                        if (prezzoprecedente != null && prezzoprecedente.Valore != prez)
                                            prezzoprecedente.DataFine = giorno.AddDays(-1);

                                        prezzoprecedente = new PeriodoTariffe();
                                        prezzoprecedente.IdTipologia = tipologia.IdChannelManager;
                                        prezzoprecedente.Valore = prez;
                                        prezzoprecedente.DataInizio = giorno;
                                        prezzoprecedente.DataFine = Parametriinvio.DataFine;
                                        listaprezzi.Add(prezzoprecedente);
                                    }
                                }
                            }
                        }
                    }
                }

                foreach (var prez in listaprezzi)
                {
                    // Sends one call per price period, and the result is not examined.
                    var res = ws.SetPrezzi(IDFornitoreOspite, TokenSolTourism, prez.IdTipologia.Value, prez.Valore, prez.DataInizio, prez.DataFine);
                }
            }

            return ok;
        }

        /// <summary>
        /// Fetches bookings and, for each header row, either inserts a new booking or cancels the
        /// local one. It appends one report line per booking to Resoconto. Any exception ends the
        /// whole loop; its message is appended, and it is shown in a message box unless swscheduler
        /// is set.
        /// </summary>
        private void RicezionePrenotazioniSolTourism()
        {
            try
            {
                // This department id is handed to the acquisition step and stamped on every stay
                // charge created there.
                var idrepartosoggiorno = provider.GetIdRepartoSoggiorno();

                pmsSoapClient ws = new pmsSoapClient(pmsSoapClient.EndpointConfiguration.pmsSoap);

                var IDFornitoreOspite = Convert.ToInt32(Parametri.CodiceHotel);
                string DataInizio = string.Empty;
                string DataFine = string.Empty;

                // When a date is not set, its string stays empty. Set dates are sent as short date
                // strings in the current culture.
                if (!Parametriricezione.DataInizio.IsNullOrZero())
                    DataInizio = Parametriricezione.DataInizio.Value.ToShortDateString();

                if (!Parametriricezione.DataFine.IsNullOrZero())
                    DataFine = Parametriricezione.DataFine.Value.ToShortDateString();
                String riga = string.Empty;

                xsdService result = null;
                // A booking id takes precedence over the date range. It must parse as a decimal,
                // or the outer catch ends the import.
                if (!string.IsNullOrWhiteSpace(Parametriricezione.IdPrenotazione))
                    result = ws.ElencoPrenotazioniSingola(IDFornitoreOspite, Convert.ToDecimal(Parametriricezione.IdPrenotazione), TokenSolTourism);
                else
                    result = ws.ElencoPrenotazioni(IDFornitoreOspite, DataInizio, DataFine, TokenSolTourism);

                foreach (DataRow row in result.Fatturazione)
                {
                    var prenotazione = new Model.Prenotazioni();
                    var id = Convert.ToInt32(row["IDPrenotazione"]);
                    riga = "Prenotazione " + id.ToString();

                    // FlagStato values below 3 take the insert path; every other value takes the
                    // cancellation path.
                    var flagstato = Convert.ToInt32(row["FlagStato"]);

                    if (flagstato < 3)
                    {
                        // A booking already stored under this channel id is not inserted again. It
                        // is still reported back as imported.
                        var idchanneldb = provider.GetPrenotazione(id.ToString());
                        if (idchanneldb != null)
                        {
                            riga = riga + " non inserita perchè già presente con progressivo " + idchanneldb.Progressivo.ToString() + "!";
                            RispostaRicezioneSolTourism(id);
                        }
                        else
                        {
                            // Tells the rest of the class that something changed during this run.
                            swnuoveoperazioni = true;
                            prenotazione = new Model.Prenotazioni();
                            prenotazione.Progressivo = provider.AssegnaProgressivo();
                            prenotazione.Voucher = row["IDOTA"].ToString();
                            prenotazione.IdChannelManager = id.ToString();
                            prenotazione.Stato = "CO";
                            prenotazione.ListaDettaglio = new System.Collections.ObjectModel.ObservableCollection<Model.Prenotazionidettaglio>();

                            // The booking engine channel is the default. The ChannelID handling
                            // below replaces it with a portal channel or a customer's own channel.
                            prenotazione.IdCanale = DatiGeneraliHotel.IdCanaleBookingEngine;
                            prenotazione.IdStrutturaRicettiva = StrutturaCorrente.Id;

                            prenotazione.DataInizio = Convert.ToDateTime(row["CheckIn"]);
                            prenotazione.DataFine = Convert.ToDateTime(row["CheckOut"]);
                            prenotazione.DataPrenotazione = Convert.ToDateTime(row["DataOraInserimento"]);

                            // Stored in the shared bookedrate field. A non-numeric or empty value
                            // throws and aborts the remaining bookings through the outer catch.
                            var res = row["booked_rate"].ToString();
                            bookedrate = Convert.ToInt32(res);


                            // An empty ChannelID keeps the booking engine channel and assigns no
                            // customer here. Zero gives the booking engine with licence-specific
                            // customers, and any other value goes down the portal path.
                            if (!string.IsNullOrEmpty(row["ChannelID"].ToString()))
                            {
                                // Convert.ToInt16 throws OverflowException for values above 32767.
                                int idchannel = Convert.ToInt16(row["ChannelID"].ToString());
                                if (idchannel != 0)
                                {
                                    // Channels 1 and 2 are refined into derived ids by text in the
                                    // accommodation notes, matched case-insensitively. That lets a
                                    // different ListaClifor entry apply. For example, channel 1
                                    // with a note containing "Collect payment from traveler"
                                    // becomes 1001.
                                    if (idchannel == 1)
                                    {
                                        var nota = row["NoteAccomodamento"].ToString();
                                        if (!string.IsNullOrEmpty(nota) && (nota.ToLower().Contains("payment from guest") || nota.ToLower().Contains("collect payment from traveler")))
                                            idchannel = 1001;
                                        else if (!string.IsNullOrEmpty(nota) && nota.ToLower().Contains("expedia virtual card"))
                                            idchannel = 1002;
                                    }

                                    if (idchannel == 2)
                                    {
                                        var nota = row["NoteAccomodamento"].ToString();
                                        if (!string.IsNullOrEmpty(nota) && nota.ToLower().Contains("carta di credito virtuale"))
                                            idchannel = 2002;

                                        // The DataRow indexer throws ArgumentException when the
                                        // table has no "ancillary" column. The empty catch then
                                        // leaves idchannel unchanged.
                                        if (InfoGlobali.LicenzaUso == "1013")
                                        {
                                            try
                                            {
                                                var ancillary = row["ancillary"].ToString();
                                                if (ancillary.ToLower().Contains("non rimborsabile"))
                                                    idchannel = 2003;
                                            }
                                            catch (ArgumentException)
                                            {
                                            }
                                        }
                                    }

                                    // The portal channel is set first and then replaced by the
                                    // customer's htlCanale when a customer matches. With no match,
                                    // the booking keeps no customer and the report line shows the
                                    // channel id.
                                    prenotazione.IdCanale = DatiGeneraliHotel.IdCanalePortali;
                                    var Clifor = Parametri.ListaClifor.FirstOrDefault(x => x.IdChannelManager == idchannel);
                                    if (Clifor != null)
                                    {
                                        prenotazione.IdClifor = Clifor.Id;
                                        prenotazione.Colore = Clifor.htlColoreTableau;
                                        prenotazione.IdCanale = Clifor.htlCanale;
                                    }
                                    else
                                        riga = riga + " con agenzia codice " + idchannel.ToString();
                                }
                                else
                                {
                                    prenotazione.IdCanale = DatiGeneraliHotel.IdCanaleBookingEngine;

                                    // For these licence values a fixed customer Codice is
                                    // assigned. Its colour is copied only when it is non-empty.
                                    if (InfoGlobali.LicenzaUso == "848")
                                    {
                                        var Clifor = Parametri.ListaClifor.FirstOrDefault(x => x.Codice == 9);
                                        if (Clifor != null)
                                        {
                                            prenotazione.IdClifor = Clifor.Id;
                                            if (!string.IsNullOrEmpty(Clifor.htlColoreTableau))
                                                prenotazione.Colore = Clifor.htlColoreTableau;
                                        }
                                    }

                                    if (InfoGlobali.LicenzaUso == "1013")
                                    {
                                        var Clifor = Parametri.ListaClifor.FirstOrDefault(x => x.Codice == 27);
                                        if (Clifor != null)
                                        {
                                            prenotazione.IdClifor = Clifor.Id;
                                            if (!string.IsNullOrEmpty(Clifor.htlColoreTableau))
                                                prenotazione.Colore = Clifor.htlColoreTableau;
                                        }
                                    }
                                }
                            }

                            // This runs after every channel branch, including an empty ChannelID.
                            // It overrides the customer whenever the booking ended on the booking
                            // engine channel for this licence.
                            if (InfoGlobali.LicenzaUso == "665" && prenotazione.IdCanale == DatiGeneraliHotel.IdCanaleBookingEngine)
                                prenotazione.IdClifor = 2420;

                            if (!string.IsNullOrEmpty(row["NoteAccomodamento"].ToString()))
                                prenotazione.NotePrenotazione = row["NoteAccomodamento"].ToString();

                            // These hotel and booking id pairs are neither acquired nor reported
                            // back as imported. Their report line holds only the booking number.
                            if (!(Parametri.CodiceHotel == "35" && (id == 98956 || id == 99276)))
                            {
                                if (!(Parametri.CodiceHotel == "209" && id == 133510))
                                    AcquisizionePrenotazioneSolTourism(id, prenotazione, idrepartosoggiorno, ws, ref riga);
                            }

                        }

                    }
                    else
                    {
                        // The cancellation result picks the report text. Found bookings are also
                        // checked for deposits afterwards, and a warning is added when deposits
                        // exist.
                        var idcancella = provider.CancellaPrenotazione(id.ToString());
                        if (!idcancella)
                            riga += " non cancellata perchè non trovata";
                        else
                        {
                            var acconto = provider.checkacconti(id.ToString());
                            riga += " cancellata";
                            if (acconto)
                                riga += " ATTENZIONE PRESENZA DI ACCONTI!";
                            swnuoveoperazioni = true;
                        }

                        // The booking is reported back as imported whether or not the local
                        // cancellation found a booking.
                        RispostaRicezioneSolTourism(id);
                    }

                    // Each booking adds one line to the report, and riga is then cleared for the
                    // next row.
                    Resoconto += (riga + Environment.NewLine);
                    riga = string.Empty;
                }
            }
            catch (Exception ex)
            {
                // The message is appended without a trailing newline.
                Resoconto += ex.Message;
                if (!swscheduler)
                    MessageBox.Show(ex.Message);
            }
        }


        /// <summary>
        /// Fills the booking with one detail per service detail row, including types or resources
        /// and stay charges. It then reads guest info, links a guest record, registers the booking
        /// and reports it back as imported. Problems are appended to riga, which the caller adds to
        /// the report.
        /// </summary>
        private void AcquisizionePrenotazioneSolTourism(int id, Model.Prenotazioni prenotazione, int idrepartosoggiorno, pmsSoapClient ws, ref string riga)
        {
            // This licence and id pair returns before registration and before the imported
            // acknowledgement.
            if (InfoGlobali.LicenzaUso == "744" && id == 123356) return;

            bool swClickToPay = false;
            bool swClickToPayOnline = false;

            var cliforprenotazione = Parametri.ListaClifor.FirstOrDefault(x => x.Id == prenotazione.IdClifor);
            // These flags only choose the discount factor applied to the charges below.
            if (cliforprenotazione != null && cliforprenotazione.IdChannelManager == 9 && InfoGlobali.LicenzaUso == "848")
                swClickToPay = true;

            if (cliforprenotazione != null && cliforprenotazione.IdChannelManager == 102 && InfoGlobali.LicenzaUso == "848")
                swClickToPayOnline = true;

            // Each detail row becomes one booking line with bridator own room types, rooms and charges.
            var prenotazioneDetail = ws.DettaglioPrenotazione(id, TokenSolTourism);
            foreach (DataRow row in prenotazioneDetail.PrenotazioneDet)
            {
                var dip = new Model.Prenotazionidettaglio();
                // Every detail takes the header's arrival and departure, so each detail spans the
                // whole stay.
                dip.DataArrivo = prenotazione.DataInizio;
                dip.DataPartenza = prenotazione.DataFine;
                dip.Descrizione = string.Empty;
                dip.ListaTipologie = new ObservableCollection<Model.Prenotazionitipologie>();
                dip.ListaRisorse = new ObservableCollection<Model.Prenotazionirisorse>();
                dip.ListaAddebiti = new ObservableCollection<Model.Prenotazioniaddebiti>();


                // Matches the channel type id to a local type by IdChannelManager, falling back to
                // provider.LeggiTipologiaParametri.
                var idtip = Convert.ToInt32(row["IDTipologia"]);
                var tipologia = Parametri.ListaTipologie.FirstOrDefault(x => x.IdChannelManager == idtip);
                if (tipologia == null)
                    tipologia = provider.LeggiTipologiaParametri(Parametri.ListaTipologie, idtip);

                // For licence 889 and channel ids 3137..3145, the booking is tied to a specific
                // resource instead of a room type. The type is then read back from that resource
                // so the description can be set.
                if (tipologia != null || (InfoGlobali.LicenzaUso == "889" && idtip >= 3137 && idtip <= 3145))
                {
                    if (InfoGlobali.LicenzaUso == "889" && idtip >= 3137 && idtip <= 3145)
                    {
                        var risorsa = 0;

                        // The switch has a case for every id from 3137 to 3145, so within the
                        // range risorsa is never left at 0.
                        switch (idtip)
                        {
                            case 3137:
                                risorsa = 118;
                                break;
                            case 3138:
                                risorsa = 113;
                                break;
                            case 3139:
                                risorsa = 117;
                                break;
                            case 3140:
                                risorsa = 114;
                                break;
                            case 3141:
                                risorsa = 115;
                                break;
                            case 3142:
                                risorsa = 112;
                                break;
                            case 3143:
                                risorsa = 116;
                                break;
                            case 3144:
                                risorsa = 111;
                                break;
                            case 3145:
                                risorsa = 110;
                                break;
                        }

                        dip.ListaRisorse.Add(new Model.Prenotazionirisorse() { IdRisorsa = risorsa, NumeroOspiti = Convert.ToInt16(row["NumAdulti"]) });

                        tipologia = provider.LeggiTipologiaRisorsa(risorsa);
                    }
                    else
                    {
                        // Quantita is the number of rooms selected, and guests are adults times
                        // rooms. For example, 2 adults and 3 rooms give 6. The description is cut
                        // to 30 characters.
                        dip.ListaTipologie.Add(new Model.Prenotazionitipologie() { IdTipologieRisorse = tipologia.Id, Quantita = Convert.ToInt16(row["CamereSel"]), NumeroOspiti = (Convert.ToInt16(row["NumAdulti"]) * Convert.ToInt16(row["CamereSel"])) });
                        if (string.IsNullOrEmpty(dip.Descrizione))
                            if (tipologia.Descrizione.Length > 30)
                                dip.Descrizione = tipologia.Descrizione.Substring(0, 30);
                            else
                                dip.Descrizione = tipologia.Descrizione;
                    }

                    // Covers the resource path, whose branch sets no description.
                    if (string.IsNullOrEmpty(dip.Descrizione))
                        dip.Descrizione = tipologia.Descrizione.Length < 30 ? tipologia.Descrizione : tipologia.Descrizione.Substring(0, 30);
                }
                else
                    riga = riga + " manca tipologia " + idtip.ToString();

                var idarr = Convert.ToInt16(row["IDArrangiamento"]);
                Servizi servizio = null;
                servizio = Parametri.ListaArrangiamenti.FirstOrDefault(x => x.IdChannelManager == idarr);
                if (servizio != null)
                {

                    Model.Prenotazioniaddebiti oldaddebito = null;
                    // Stripping braces and quotes leaves comma-separated "day:price" pairs, such
                    // as d1:80.00,d2:80.00,d3:95.00.
                    var dettaglionotti = row["DettaglioNotti"].ToString().Replace("{", "").Replace("}", "").Replace("\"", "");
                    if (!string.IsNullOrEmpty(dettaglionotti))
                    {
                        var listanotti = dettaglionotti.Split(',');
                        var prezzooldgiorno = 0m;
                        for (int i = 0; i < listanotti.Count(); i++)
                        {
                            var giornoprenotazione = listanotti[i].Split(':');
                            // The dot becomes a comma before Convert.ToDecimal, which parses with
                            // the current culture. "80.50" is read as 80.50 only where the comma
                            // is the decimal separator.
                            var prezzogiorno = Convert.ToDecimal(giornoprenotazione[1].Replace(".", ","));
                            // Creates a charge only when the night's price changes. With 80, 80
                            // and 95, there is one charge from d1 at 80, closed at d2, and a
                            // second from d3 at 95. The last charge gets no DataFine here. Because
                            // prezzooldgiorno starts at 0, a first night priced 0 creates no
                            // charge.
                            if (prezzogiorno != prezzooldgiorno)
                            {
                                var datainizio = Convert.ToDateTime(giornoprenotazione[0]);
                                if (oldaddebito != null)
                                    oldaddebito.DataFine = datainizio.AddDays(-1);

                                var daddebito = new Model.Prenotazioniaddebiti();
                                daddebito.IdServizio = servizio.Id;
                                daddebito.IdReparto = idrepartosoggiorno;
                                daddebito.Periodicita = 1;
                                daddebito.DataInizio = datainizio;
                                // The charge is per person when the service's swAddebitoPersona is
                                // true, and otherwise "C".
                                if (servizio.swAddebitoPersona.HasValue && servizio.swAddebitoPersona.Value)
                                    daddebito.TipoAddebito = "P";
                                else
                                    daddebito.TipoAddebito = "C";

                                daddebito.Addebito = "C";
                                if (cliforprenotazione != null && cliforprenotazione.htlTipoRapporto == 12975) //DIPENDENTI
                                    daddebito.Addebito = "A";

                                daddebito.Quantita = 1;
                                daddebito.Valore = Convert.ToDecimal(prezzogiorno);
                                // With swClickToPay, 100.00 becomes 75.00 for licence 990 and
                                // 78.00 otherwise. Online click-to-pay also gives 78.00. All
                                // values pass through Arrotonda(2).
                                if (swClickToPay)
                                {
                                    if (InfoGlobali.LicenzaUso == "990")
                                        daddebito.Valore = (daddebito.Valore * 0.75m).Arrotonda(2);
                                    else daddebito.Valore = (daddebito.Valore * 0.78m).Arrotonda(2);
                                }
                                else if (swClickToPayOnline)
                                    daddebito.Valore = (daddebito.Valore * 0.78m).Arrotonda(2);
                                else daddebito.Valore = (daddebito.Valore).Arrotonda(2);

                                dip.ListaAddebiti.Add(daddebito);

                                oldaddebito = daddebito;
                                prezzooldgiorno = prezzogiorno;
                            }
                        }
                    }
                    else
                    {
                        // Without per-night detail, the total Prezzo is spread over the nights:
                        // 300 over 3 nights gives 100.00 per night. A price of 0 creates no
                        // charge. Only the swClickToPay factor of 0.78 applies here.
                        var prezzogiorno = Convert.ToDecimal(row["Prezzo"]);
                        if (prezzogiorno != 0)
                        {
                            var daddebito = new Model.Prenotazioniaddebiti();
                            daddebito.IdServizio = servizio.Id;
                            daddebito.IdReparto = idrepartosoggiorno;
                            daddebito.Periodicita = 1;
                            daddebito.DataInizio = prenotazione.DataInizio;
                            if (servizio.swAddebitoPersona.HasValue && servizio.swAddebitoPersona.Value)
                                daddebito.TipoAddebito = "P";
                            else
                                daddebito.TipoAddebito = "C";

                            daddebito.Addebito = "C";
                            if (cliforprenotazione != null && cliforprenotazione.htlTipoRapporto == 12975) //DIPENDENTI
                                daddebito.Addebito = "A";

                            daddebito.Quantita = 1;

                            int numgiorni = (dip.DataPartenza.Subtract(dip.DataArrivo)).Days;

                            daddebito.Valore = (Convert.ToDecimal(prezzogiorno) / numgiorni).Arrotonda(2);
                            if (swClickToPay)
                                daddebito.Valore = (daddebito.Valore * 0.78m).Arrotonda(2);

                            dip.ListaAddebiti.Add(daddebito);
                        }
                    }
                }
                else
                    riga = riga + " manca arrangiamento " + idarr.ToString();

                prenotazione.ListaDettaglio.Add(dip);
            }

            // Only the last row of PrenotazioneInfo is kept for the guest data.
            var wsInfoPrenotazione = ws.InfoPrenotazione(id, TokenSolTourism);
            DataRow rowinfo = null;

            foreach (DataRow row in wsInfoPrenotazione.PrenotazioneInfo)
                rowinfo = row;


            if (rowinfo != null)
            {
                var cognome = rowinfo["ClienteCognome"].ToString();
                var nome = rowinfo["ClienteNome"].ToString();
                prenotazione.Descrizione = rowinfo["Nome"].ToString();
                // For these licences, names are upper-cased. Licences 713 and 966 also replace the
                // description with "SURNAME NAME".
                if (InfoGlobali.LicenzaUso == "848")
                {
                    cognome = cognome.ToUpper();
                    nome = nome.ToUpper();
                    prenotazione.Descrizione = prenotazione.Descrizione.ToUpper();
                }

                if (InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "966")
                {
                    cognome = cognome.ToUpper();
                    nome = nome.ToUpper();
                    prenotazione.Descrizione = cognome + " " + nome;
                }

                var telefono = rowinfo["Tel"].ToString();
                var email = rowinfo["Email"].ToString();
                // Looks up or links the guest record from name, phone and email. The returned id
                // is stored on the booking.
                prenotazione.IdAnagrafica = provider.GetAnagrafica(cognome, nome, telefono, email);
            }

            // The registration result only changes the report text. The imported acknowledgement
            // below is sent in both cases.
            if (!provider.RegistraPrenotazione(prenotazione))
                riga = riga + " non inserita per errore in fase di registrazione";
            else
                riga = riga + " inserita con progressivo " + prenotazione.Progressivo.ToString();

            RispostaRicezioneSolTourism(id);
        }


        /// <summary>
        /// Tells the service the booking was handled. It uses a new client for each call, and the
        /// returned value is ignored.
        /// </summary>
        private void RispostaRicezioneSolTourism(Int32 idprenotazione)
        {
            pmsSoapClient ws = new pmsSoapClient(pmsSoapClient.EndpointConfiguration.pmsSoap);
            var set = ws.SetPrenotazioneImportata(idprenotazione, TokenSolTourism);
        }

        /// <summary>
        /// Sends one availability period and returns a status text. It returns an empty string when
        /// the type is not in Parametriinvio or allows overbooking.
        /// </summary>
        private string TrasmettiDisponibilitaSolTourism(Model.Disponibilita dispon)
        {
            pmsSoapClient ws = new pmsSoapClient(pmsSoapClient.EndpointConfiguration.pmsSoap);
            var IDFornitoreOspite = Convert.ToInt32(Parametri.CodiceHotel);

            var tipologia = Parametriinvio.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse);
            if (tipologia == null || tipologia.swOverbooking == true) return string.Empty;
            var datainizio = dispon.Data;
            // Pubblicate goes through the ToInt extension before being sent.
            var pubblicate = dispon.Pubblicate.ToInt();

            // The call is logged before its answer is checked, so failed sends are logged as well.
            var res = ws.SetDisponibilità(IDFornitoreOspite, TokenSolTourism, tipologia.IdChannelManager.Value, pubblicate, dispon.Data, dispon.DataFine);
            provider.SaveLog(tipologia.IdChannelManager.Value, pubblicate, dispon.Data, dispon.DataFine);
            // Success is recognised only by the answer containing "camere aggiornate", compared
            // case-insensitively.
            if (!res.ToLower().Contains("camere aggiornate"))
                return "Errore: " + res + "(" + tipologia.Descrizione + ")";

            return "Inviato " + pubblicate.ToString() + " per la tipologia " + tipologia.Descrizione + " dal " + dispon.Data.ToString("dd/MM/yyyy") + " al " + dispon.DataFine.ToString("dd/MM/yyyy") + Environment.NewLine;
        }

        /// <summary>
        /// Merges per-day records into periods for each type, then sends each period. Consecutive
        /// records with an equal Pubblicate are merged regardless of any gap in their dates.
        /// </summary>
        private void TrasmettiDisponibilitaSolTourism(ObservableCollection<Model.Disponibilita> listadispon)
        {
            Model.Disponibilita elemento = null;
            var disponcheck = new List<Model.Disponibilita>();
            var stb = new System.Text.StringBuilder();
            foreach (var idtipologia in listadispon.Select(x => x.IdTipologieRisorse).Distinct())
            {
                // The 9999 start value makes the first record of each type open a period, unless
                // its Pubblicate is itself 9999. For days 1..3 with 4, 4, 2, the result is a
                // period from day 1 to 2 with 4 and one for day 3 with 2.
                int? oldpubblicate = 9999;
                foreach (var dispon in listadispon.Where(x => x.IdTipologieRisorse == idtipologia).OrderBy(x => x.Data))
                {
                    if (oldpubblicate != dispon.Pubblicate)
                    {
                        elemento = new Model.Disponibilita();
                        elemento.IdTipologieRisorse = idtipologia;
                        elemento.Pubblicate = dispon.Pubblicate;
                        elemento.Data = dispon.Data;
                        oldpubblicate = dispon.Pubblicate;
                        disponcheck.Add(elemento);
                        // DataFine is set when the period is created, so a single-day period
                        // already has a valid end.
                        elemento.DataFine = dispon.Data;
                    }
                    else
                        elemento.DataFine = dispon.Data;
                }
            }

            // Sends each merged period and collects the returned status texts in stb.
            foreach (var e in disponcheck)
            {
                stb.AppendLine(TrasmettiDisponibilitaSolTourism(e));
            }
        }
    }
}
