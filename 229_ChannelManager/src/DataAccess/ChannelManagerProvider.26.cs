/*
 * Imports WuBook reservations into the local hotel database and cancels them.
 * SalvaPrenotazioneWuBook opens its own context and looks for a confirmed booking with the same
 * channel key. If it finds one, it treats the reservation as a modification and first cancels that
 * booking through CancellaPrenotazioneWuBook. It then builds the guest, agency, booking,
 * room-type, charge and optional deposit entities and saves them in one call. Both methods return
 * Italian log messages, and they set the ref flag swnuoveoperazioni and call SalvaStorico only
 * after a successful save.
 */
using ChannelManager.Model;
using ChannelManager.Model.RateTiger;
using ChannelManager.Model.WuBook;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection.Metadata;
using System.Text;
using System.Windows.Shapes;
using Path = System.IO.Path;
using System.Windows;
using LibreriaWS.WSSiteMinder;
using System.Data.Common;
using static ChannelManager.DataAccess.ChannelManagerProvider;
using ChannelManager.Model.WuBook.WuBookModel;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        private class InventorySimpleBooking
        {
            public DateTime Date { get; set; }

            public int InvTypeCode { get; set; }

            public int BookingLimit { get; set; }
        }

        /// <summary>
        /// Returns a log of what was done. swnuoveoperazioni is only ever set to true here and
        /// never reset, so its starting value comes from the caller. The matching key is
        /// channel_reservation_code, falling back to reservation_code when that is empty.
        /// </summary>
        internal string SalvaPrenotazioneWuBook(Reservation reservation, int idstruttura, ref bool swnuoveoperazioni)
        {
            int quantita = 1;
            int? prgprenotazioneold = null;
            string stringa = reservation.reservation_code;
            var resid = reservation.channel_reservation_code;
            if (string.IsNullOrEmpty(resid))
                resid = stringa;
            StringBuilder sb = new StringBuilder();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only a booking in state CO counts as an existing one to modify.
                var prenotazione = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato == "CO");
                if (prenotazione != null)              //Prenotazione Modificata
                {
                    prgprenotazioneold = prenotazione.Id;
                    // The cancellation runs in bridator own context and saves before this method's own
                    // save, so a later failure here leaves the old booking cancelled.
                    sb.AppendLine(CancellaPrenotazioneWuBook(reservation, ref swnuoveoperazioni));
                }
                else
                {
                    // With no confirmed booking, a cancelled booking under the same key makes the
                    // method return a warning before anything is added or saved, so the booking is
                    // not recreated.
                    prenotazione = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato == "CA");
                    if (prenotazione != null)              //Prenotazione Modificata o cancellata
                    {
                        sb.AppendLine("Attenzione tentativo di modificare la prenotazione" + FunzioniStringhe.PadRight(reservation.customer_name, 20).Trim() + FunzioniStringhe.PadRight(reservation.customer_surname, 20).Trim() + " voucher " + stringa);
                        return sb.ToString();
                    }
                }
                // A new guest record is added for every imported reservation, modifications
                // included.
                var ospite = new anagrafica();
                ospite.Nome = FunzioniStringhe.PadRight(reservation.customer_name, 20).Trim();
                ospite.Cognome = FunzioniStringhe.PadRight(reservation.customer_surname, 20).Trim();
                ospite.TipoSoggetto = "09";
                ospite.RagionprineVane = ospite.Cognome + " " + ospite.Nome;
                ospite.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.customer_address, 35).Trim();
                ospite.LocalitaLegale = FunzioniStringhe.PadRight(reservation.customer_city, 35).Trim();
                ospite.IndirizzoEmail = reservation.customer_mail;
                db.anagrafica.Add(ospite);
                //Assegnamo Agenzia
                clifor agenzia = null;
                string compcode = reservation.id_channel;
                int? compcodeint = null;  //per ora supponiamo che sia un numero
                bool swpercentuale = false;
                // An all-digit id_channel is matched on the numeric IdChannelManager after
                // remapping: 0 becomes 9999, 1 and 2 become 100 and 200 unless the reservation is
                // Virtual, and 28 or 43 switch on the gross-up deposit handling below. Any other
                // code is matched as a string on CodiceChannelManager.
                if (System.Text.RegularExpressions.Regex.IsMatch(compcode, @"^\d+$"))
                {
                    try
                    {
                        compcodeint = int.Parse(compcode);
                        if (compcodeint == 0)
                            compcodeint = 9999;
                        if ((compcodeint == 1 || compcodeint == 2) && !reservation.Virtual)
                            compcodeint = compcodeint * 100;
                        if (compcodeint == 28 || compcodeint == 43)
                        {
                            swpercentuale = true;
                        }

                        // Clearing compcode makes the creation branch below store only the numeric
                        // id.
                        compcode = null;
                        agenzia = db.clifor.FirstOrDefault(x => x.IdChannelManager == compcodeint);
                    }
                    catch (Exception ex)
                    {
                        // Reached when the digits overflow int: compcode is still set and
                        // compcodeint is null, so the branch below creates an agency keyed by the
                        // string code.
                        agenzia = null;
                    }
                }
                else
                {
                    agenzia = db.clifor.FirstOrDefault(x => x.CodiceChannelManager == compcode);
                }
                // An unknown agency is created on the fly with a placeholder name, and its Codice
                // is one more than the highest existing Codice.
                if (agenzia == null && (compcodeint.HasValue || compcode != null))
                {
                    var agenziana = new anagrafica
                    {
                        RagionprineVane = "Nuova Agenzia",
                        TipoSoggetto = "10"    //cliente
                    };
                    db.anagrafica.Add(agenziana);

                    agenzia = new clifor
                    {
                        anagrafica = agenziana,
                        htlTipoCliente = 12971  //agenzia
                    };
                    if (compcodeint.HasValue)
                        agenzia.IdChannelManager = compcodeint;
                    if (compcode != null)
                        agenzia.CodiceChannelManager = compcode;
                    agenzia.Codice = db.clifor.OrderByDescending(x => x.Codice).First().Codice + 1;
                    db.clifor.Add(agenzia);
                    sb.AppendLine("Creata agenzia " + agenziana.RagionprineVane);
                }
                var prenotazionar = new prenotazioni();
                prenotazionar.Progressivo = AssegnaProgressivo();
                prenotazionar.DataPrenotazione = reservation.date_received;
                prenotazionar.Descrizione = ospite.RagionprineVane.ToUpper();
                prenotazionar.IdChannelManager = resid;
                prenotazionar.Voucher = stringa;
                prenotazionar.Stato = "CO";  //Confermata
                prenotazionar.anagrafica = ospite;
                prenotazionar.DataInizio = reservation.date_arrival;
                prenotazionar.DataFine = reservation.date_departure;
                // For licence 463, structure 2 is stored as structure 1, and the rewritten
                // idstruttura is also used for the deposit document below.
                if (InfoGlobali.LicenzaUso == "463" && idstruttura == 2)
                    idstruttura = 1;
                prenotazionar.IdStrutturaRicettiva = idstruttura;

                prenotazionar.NoteGenerali = reservation.Annotazioni;
                prenotazionar.clifor = agenzia;
                if (agenzia != null)
                {
                    // Agency defaults are copied onto the booking, and a zero commission is
                    // treated like none.
                    if (agenzia.htlCommissione != null && agenzia.htlCommissione != 0)
                        prenotazionar.Commissione = agenzia.htlCommissione;

                    if (agenzia.htlIdCtrHotel != null)
                        prenotazionar.IdCtrHotel = agenzia.htlIdCtrHotel;
                    if (agenzia.htlCanale != null)
                        prenotazionar.IdCanale = agenzia.htlCanale;
                    if (agenzia.htlMercato != null)
                        prenotazionar.IdMercato = agenzia.htlMercato;
                }
                // Customer notes go on a new line after the reservation's Annotazioni.
                if (reservation.customer_notes != null)
                    prenotazionar.NoteGenerali += Environment.NewLine + "NOTE CLIENTE :" + reservation.customer_notes.ToString();
                db.prenotazioni.Add(prenotazionar);

                //Servizi da agganciare
                var articolopernottamento = db.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                var reparto = db.reparti.FirstOrDefault(x => x.TipoProduzione == 1);
                // Creates one detail line per distinct room-type id in the reservation; each id
                // must parse as an int.
                foreach (var room in reservation.rooms.Distinct())
                {
                    prenotazionidettaglio rigaprenotazione = new prenotazionidettaglio();
                    prenotazionar.prenotazionidettaglio.Add(rigaprenotazione);
                    rigaprenotazione.DataArrivo = reservation.date_arrival;
                    rigaprenotazione.DataPartenza = reservation.date_departure;
                    prenotazionitipologie rigaprenotazionecamere = new prenotazionitipologie();
                    db.Add(rigaprenotazionecamere);
                    int idroom = int.Parse(room);
                    tipologierisorse tipologiarisorsa = null;
                    tipologiarisorsa = db.tipologierisorse.FirstOrDefault(x => x.IdChannelManager == idroom);
                    // Room types are first looked up by IdChannelManager, then through a TCM
                    // parameter whose Codice holds the channel id as ten digits followed by the
                    // local type Id in the next ten; for example, room 123 looks for a code
                    // starting 0000000123. If both fail, a placeholder type is created.
                    if (tipologiarisorsa == null)
                    {//cerchiamo nel canal se esiste io ho salvato il canale
                        int? idtr = null;
                        string sid = idroom.ToString("0000000000");
                        var canal1 = db.tabellaparametri.FirstOrDefault(x => x.TipoTabella == "TCM" && x.Codice.Substring(0, 10) == sid);
                        if (canal1 != null)
                            idtr = Convert.ToInt32(canal1.Codice.Substring(10, 10));
                        tipologiarisorsa = db.tipologierisorse.FirstOrDefault(x => x.Id == idtr);
                    }
                    if (tipologiarisorsa == null)
                    {
                        tipologiarisorsa = new tipologierisorse();
                        tipologiarisorsa.Codice = FunzioniStringhe.PadRight(room, 10);
                        tipologiarisorsa.Descrizione = "Nuova Tipologia";
                        tipologiarisorsa.IdChannelManager = int.Parse(room);
                        tipologiarisorsa.Tipo = "C";
                        db.Add(tipologiarisorsa);
                        sb.AppendLine("Creata tipologia " + tipologiarisorsa.Codice);
                    }
                    rigaprenotazione.Descrizione = tipologiarisorsa.Codice;
                    rigaprenotazionecamere.prenotazionidettaglio = rigaprenotazione;
                    rigaprenotazionecamere.tipologierisorse = tipologiarisorsa;
                    // Quantity and guest count come from the first occupancy entry for this room;
                    // First throws if there is none.
                    rigaprenotazionecamere.Quantita = reservation.room_occupancies.First(x => x.room == room).rooms;
                    rigaprenotazionecamere.NumeroOspiti = reservation.room_occupancies.First(x => x.room == room).occupancy;
                    rigaprenotazionecamere.prenotazionidettaglio = rigaprenotazione;
                    var centro = db.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);
                    //Creiamo Conteggio delle date applicate
                    List<Addebititampone> applicazioneprice = new List<Addebititampone>();
                    decimal? lastop = null;
                    Addebititampone price = new Addebititampone();
                    // Channel 1 only survives the remapping above when the reservation is Virtual;
                    // then, unless the licence is 495, the reservation's dayprices are raised by
                    // 10% in place.
                    if (compcodeint == 1 && InfoGlobali.LicenzaUso != "495")
                    {
                        foreach (var reg in reservation.dayprices)
                            reg.price *= 1.1m;
                    }
                    decimal importoprec = 0;
                    decimal percarr = 0;
                    // Sums quantity times rounded day price over all rooms. If the sum differs
                    // from the reservation amount, every range price is scaled by amount/sum.
                    // Example: one room, two nights at 50, amount 90 gives sum 100, factor 0.9,
                    // and each night billed at 45. Licence 994 skips the scaling.
                    foreach (var dayp in reservation.dayprices)
                    {
                        importoprec += reservation.room_occupancies.FirstOrDefault(x => x.room == dayp.room).rooms * FunzioniNumeriche.Arrotonda(dayp.price, 2);
                    }
                    if (importoprec != reservation.amount && InfoGlobali.LicenzaUso != "994")
                    {
                        percarr = reservation.amount / importoprec;
                    }
                    // Consecutive days with the same price are merged into one range, compared on
                    // the unscaled price. Example: 50, 50, 60 gives 50 from day 1 to day 2 and 60
                    // on day 3; a later return to 50 starts a new range.
                    foreach (var rate in reservation.dayprices.Where(x => x.room == room))
                    {
                        if (rate.price == lastop)
                        {
                            price.Fine = rate.data;
                        }
                        else
                        {
                            price = new Addebititampone();
                            price.Inizio = rate.data;
                            price.Fine = rate.data;
                            price.Importo = rate.price;
                            if (percarr != 0)
                                price.Importo *= percarr;
                            applicazioneprice.Add(price);
                            lastop = rate.price;
                        }
                    }
                    decimal totalepagamento = 0;

                    foreach (var appp in applicazioneprice)
                    {
                        prenotazioniaddebiti rigaaddebito = new prenotazioniaddebiti();
                        db.Add(rigaaddebito);
                        rigaaddebito.prenotazionidettaglio = rigaprenotazione;
                        rigaaddebito.articoli = articolopernottamento;
                        rigaaddebito.reparti = reparto;
                        rigaaddebito.DataInizio = appp.Inizio;
                        // A range ending on the last night (the day before departure) gets a null
                        // DataFine, while earlier ranges keep their end date.
                        if (appp.Fine != rigaprenotazione.DataPartenza.AddDays(-1))
                            rigaaddebito.DataFine = appp.Fine;
                        else
                            rigaaddebito.DataFine = null;
                        rigaaddebito.Quantita = 1;
                        rigaaddebito.Valore = appp.Importo;
                        // For channels 28 and 43 the nightly value is grossed up as if it were 85%
                        // of the price: 85 becomes 100, and the difference of 15 times the nights
                        // in the range is added to the deposit total.
                        if (swpercentuale)
                        {
                            decimal addebito = FunzioniNumeriche.Arrotonda(rigaaddebito.Valore / 0.85m - rigaaddebito.Valore, 2);
                            totalepagamento += FunzioniNumeriche.Arrotonda(addebito * (appp.Fine.Subtract(appp.Inizio).Days + 1), 2);
                            rigaaddebito.Valore += addebito;
                        }
                        // Addebito is A only when the agency's htlTipoRapporto is 12975, and C
                        // otherwise, including when there is no agency.
                        if (agenzia != null)
                            rigaaddebito.Addebito = agenzia.htlTipoRapporto == 12975 ? "A" : "C";
                        else
                            rigaaddebito.Addebito = "C";
                        rigaaddebito.TipoAddebito = "C";
                        rigaaddebito.Periodicita = articolopernottamento.htlPeriodicita;
                    }
                    // With the gross-up, the summed difference is multiplied by the room quantity
                    // and recorded as a CP cash document for this room type. It gets one DEPOSITO
                    // WEB detail and an advance linked to the booking. A payment line is added
                    // only if a DEPOSITO WEB payment type exists.
                    if (swpercentuale)
                    {
                        totalepagamento *= rigaprenotazionecamere.Quantita;
                        cassa pagamento = new cassa();
                        db.Add(pagamento);
                        pagamento.TipoDocumento = "CP";
                        // The company code passed to the numbering comes from the first structure
                        // joined to its company.
                        var tps = db.strutturericettive.Join(db.aziende, strutturericettive => strutturericettive.IdAzienda, aziende => aziende.Id, (strutturericettive, aziende) => aziende.Codice).FirstOrDefault();
                        pagamento.NumeroDocumento = Varie.GetNumerazione("CASSA", tps, 1, DateTime.Now.Year, 1, "CP", true);
                        pagamento.NumeroCassa = 1;
                        pagamento.Sezionale = 1;
                        pagamento.DataDocumento = DateTime.Now;
                        pagamento.prenotazioni = prenotazionar;
                        pagamento.TipoCalcolo = "A";
                        pagamento.Utente = "CHANNELMANAGER";
                        pagamento.DataRegistrazione = DateTime.Now;
                        pagamento.IdStrutturaRicettiva = idstruttura;
                        pagamento.TotaleDocumento = totalepagamento;

                        cassadettaglio dip = new cassadettaglio();
                        db.Add(dip);
                        dip.cassa = pagamento;
                        dip.Descrizione = "DEPOSITO WEB";
                        dip.ValoreUnitario = totalepagamento;
                        dip.Quantita = quantita;
                        cassaacconti accconto = new cassaacconti();
                        db.Add(accconto);
                        accconto.cassa = pagamento;
                        accconto.Importo = totalepagamento;
                        accconto.prenotazioni = prenotazionar;
                        tipiincassi tipoincasso = db.tipiincassi.FirstOrDefault(x => x.Descrizione == "DEPOSITO WEB");
                        if (tipoincasso != null)
                        {
                            cassaincassi incasso = new cassaincassi();
                            db.Add(incasso);
                            incasso.cassa = pagamento;
                            incasso.Valore = totalepagamento;
                            incasso.IdTipoIncasso = tipoincasso.Id;
                        }
                    }
                }

                // Everything added above is saved together. On failure no message is appended here
                // and this method does not set the flag.
                if (GestioneDB.Salvadati(db))
                {
                    swnuoveoperazioni = true;
                    sb.AppendLine("Inserita prenotazione progressivo " + prenotazionar.Progressivo.ToString() + " " + prenotazionar.Descrizione);
                    SalvaStorico(prenotazionar.Id, true);
                }
            }
            return sb.ToString();
        }

        /// <summary>
        /// Marks the booking with the reservation's channel_reservation_code as cancelled (CA),
        /// skipping bookings already in CK or CA, saves in its own context and returns a single
        /// message. If nothing matches, it returns a not-found message without saving.
        /// </summary>
        internal string CancellaPrenotazioneWuBook(Reservation reservation, ref bool swnuoveoperazioni)
        {
            int? prgprenotazioneold = null;
            string sb = string.Empty;
            var resid = reservation.channel_reservation_code;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var prenotazione = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato != "CK" && x.Stato != "CA");
                if (prenotazione != null)              //Prenotazione Modificata
                {
                    prgprenotazioneold = prenotazione.Id;
                    prenotazione.Stato = "CA";
                    if (GestioneDB.Salvadati(db))
                    {
                        swnuoveoperazioni = true;
                        sb = "Cancellata prenotazione progressivo " + prenotazione.Progressivo.ToString() + " " + prenotazione.Descrizione;
                        SalvaStorico(prenotazione.Id, true);
                    }
                    else
                        sb = "Errore durante la cancellazione della prenotazione progressivo " + prenotazione.Progressivo.ToString() + " " + prenotazione.Descrizione;
                }
                else
                {
                    prgprenotazioneold = 9999;
                    sb = "Impossibile cancellare la prenotazione nr. " + resid + " perchè non trovata o già cancellata";
                }
            }

            return sb.ToString();
        }
    }
}
