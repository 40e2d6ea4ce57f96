/*
 * Imports and saves channel-manager bookings into the hotel database, and cancels them by setting
 * their status to "CA". Each public entry point opens its own LibreriaDBContext, changes the
 * tracked entities and commits through GestioneDB.Salvadati. After a successful commit it calls
 * SalvaStorico with the booking id, sets the out id and, in most paths, raises the ref flag
 * swnuoveoperazioni. The Sysdat import builds a guest record, an agency record when needed, the
 * booking, one detail row per room type, and charge rows from merged runs of nightly prices.
 */
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Text;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using LibreriaWS.WSSiteMinder.PmsXchangeService;
using Libreria;
using ChannelManager.Model.RateTiger;
using ChannelManager.Model;
using ChannelManager.Model.Sysdat;
using RoomType = ChannelManager.Model.Sysdat.RoomType;
using Price = ChannelManager.Model.Sysdat.Price;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Public wrapper that passes its arguments unchanged to the private SiteMinder
        /// cancellation.
        /// </summary>
        public string CancellaPrenotazioneSiteMinder(HotelReservationType hres, out int? idpms, ref bool swnuoveoperazioni)
        {
            return deleteprenSiteMinder(hres, out idpms, ref swnuoveoperazioni);
        }

       

        private string deleteprenSiteMinder(HotelReservationType hres, out int? idpms, ref bool swnuoveoperazioni)
        {
            // This sentinel id is replaced two lines later by the id that getBEdnrId returns, so
            // callers see it only if that call throws.
            idpms = 999999;
            string ris = string.Empty;
            
                using (LibreriaDBContext dbContext = new LibreriaDBContext())
                {
                    // Only the first UniqueID of the reservation is used to find the booking.
                    int idpren = getBEdnrId(hres.UniqueID[0].ID, "CO");
                    idpms = idpren;
                    prenotazioni pren = dbContext.prenotazioni.FirstOrDefault(x => x.Id == idpren);
                    if (pren != null)
                    {
                        // Cancelling only changes the status; the booking and its detail rows stay
                        // in the table.
                        pren.Stato = "CA";
                        if (GestioneDB.Salvadati(dbContext))
                        {
                            // The caller's flag is raised only when the commit succeeds; on
                            // failure it keeps whatever value it came in with.
                            swnuoveoperazioni = true;
                            ris = "Cancellata prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione;
                            SalvaStorico(pren.Id, true);
                        }
                        else
                        {
                            ris = "Errore durante la cancellazione della prenotazione" +
                                " progressivo "  + pren.Progressivo.ToString() + " " + pren.Descrizione;
                        }
                }
                    else
                    {
                        // Here idpms still holds the id from getBEdnrId even though no booking row
                        // matched it.
                        ris =  "Impossibile cancellare la prenotazione nr. " + hres.UniqueID[0].ID + " perchè non trovata o già cancellata";
                    }
                }
            
            return ris;
        }
                   

        /// <summary>
        /// Passing a null id selects the insert path of the full overload.
        /// </summary>
        public string SalvaPrenotazioneSysdat(BookingWebSite reservation, int idstruttura, out int? idpms, ref bool swnuoveoperazioni)
        {
            return SalvaPrenotazioneSysdat(reservation, idstruttura, out idpms, null, ref swnuoveoperazioni);
        }

        /// <summary>
        /// With iddamodificare set, the existing booking is loaded and overwritten; with null, a
        /// new one is created after a duplicate check. On success idpms gets the saved booking id,
        /// and the returned text collects one line per agency, room type or booking that was
        /// created.
        /// </summary>
        public string SalvaPrenotazioneSysdat(BookingWebSite reservation, int idstruttura, out int? idpms, int? iddamodificare, ref bool swnuoveoperazioni)
        {
            idpms = null;
            string number = reservation.ConfNumber;
            string resid = reservation.Number;
            StringBuilder s = new StringBuilder();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                if (!iddamodificare.HasValue)
                {
                    // The duplicate check applies only to new inserts and matches only bookings
                    // with status "CO", so a cancelled booking with the same channel number does
                    // not block a new import.
                    prenotazioni prenesi = dbContext.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato == "CO");
                    if (prenesi != null)
                    {
                        idpms = prenesi.Id;
                        return "Prenotazione voucher " + number + " non inserita perchè già presente in archivio" + Environment.NewLine;
                    }
                }

                // A new guest record is added on every call, including updates.
                anagrafica ospite = new anagrafica();
                ospite.Cognome = reservation.Name;
                ospite.TipoSoggetto = "09";
                ospite.RagionprineVane = ospite.Cognome;
                // Address and city are padded to 35 characters and then trimmed, so a longer value
                // passes through at full length.
                ospite.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.Address, 35).Trim();
                ospite.LocalitaLegale = FunzioniStringhe.PadRight(reservation.City, 35).Trim();
                dbContext.anagrafica.Add(ospite);

                clifor src = null;
                string compcode = reservation.Source;
                int? compcodeint = null;
                // An all-digit source is matched by numeric IdChannelManager, and any other source
                // by its CodiceChannelManager text.
                if (Regex.IsMatch(compcode, @"^\d+$"))
                {
                    try
                    {
                        // If the digits overflow an int, for example "99999999999", the parse
                        // throws before compcode is cleared. The agency is then created below with
                        // that text as its code.
                        compcodeint = int.Parse(compcode);
                        compcode = null;
                        src = dbContext.clifor.FirstOrDefault(x => x.IdChannelManager == compcodeint);
                    }
                    catch (Exception)
                    {
                        src = null;
                    }
                }
                else
                {
                    src = dbContext.clifor.FirstOrDefault(x => x.CodiceChannelManager == compcode);
                }

                // An agency is created only when a source code was read and nothing matched it.
                if (src == null && (compcodeint != null || compcode != null))
                {
                    anagrafica srcanag = new anagrafica();
                    if (!String.IsNullOrEmpty(reservation.SourceDesc)) srcanag.RagionprineVane = reservation.SourceDesc; else srcanag.RagionprineVane = reservation.Source;
                    srcanag.TipoSoggetto = "10";
                    dbContext.anagrafica.Add(srcanag);

                    src = new clifor();
                    src.anagrafica = srcanag;
                    if (compcodeint != null) src.IdChannelManager = compcodeint;
                    if (compcode != null) src.CodiceChannelManager = compcode;
                    // The new agency code is the highest existing Codice plus one, so 120 becomes
                    // 121. First() needs at least one clifor row to exist.
                    src.Codice = dbContext.clifor.OrderByDescending(x => x.Codice).First().Codice + 1;
                    src.htlTipoCliente = (int)GestioneDati.TipiClienteEnum.Acquirente;
                    dbContext.clifor.Add(src);
                    s.AppendLine("Creata agenzia " + srcanag.RagionprineVane);

                }
                //prenotazioni
                prenotazioni pren = null;
                if (iddamodificare.HasValue)
                    pren = dbContext.prenotazioni.FirstOrDefault(x => x.Id == iddamodificare);
                else
                {
                    pren = new prenotazioni();
                    dbContext.Add(pren);
                    // A progressive number is assigned only to new bookings; an updated booking
                    // keeps its own.
                    pren.Progressivo = AssegnaProgressivo();
                }
                // Dates are parsed with DateTime.Parse, so the text must match the current
                // culture's date format.
                pren.DataPrenotazione = DateTime.Parse(reservation.BookDate);
                pren.Descrizione = ospite.RagionprineVane.ToUpper();
                pren.IdChannelManager = resid;
                // The voucher is cut to its first 30 characters.
                if (number != null && number.Length > 30) number = number.Substring(0, 30);
                pren.Voucher = number;
                pren.Stato = "CO";
                pren.anagrafica = ospite;
                pren.DataInizio = DateTime.Parse(reservation.Arrival);
                pren.DataFine = DateTime.Parse(reservation.Departure);
                pren.IdStrutturaRicettiva = idstruttura;
                pren.clifor = src;
                if (src != null)
                {
                    // A commission of zero on the agency is not copied to the booking.
                    if (src.htlCommissione != null && src.htlCommissione != 0) pren.Commissione = src.htlCommissione;
                    if (src.htlIdCtrHotel != null) pren.IdCtrHotel = src.htlIdCtrHotel;
                    if (src.htlCanale != null) pren.IdCanale = src.htlCanale;
                    if (src.htlMercato != null) pren.IdMercato = src.htlMercato;

                }
                StringBuilder sb = new StringBuilder();
                if (!String.IsNullOrEmpty(reservation.Remark)) sb.AppendLine(reservation.Remark);
                if (!String.IsNullOrEmpty(reservation.DatiBonifico)) sb.AppendLine(reservation.DatiBonifico);
                pren.NoteGenerali = sb.ToString();
                // The same department row is used for every charge line created below.
                reparti rep = dbContext.reparti.FirstOrDefault(x => x.TipoProduzione == 1);
                foreach (RoomType roomType in reservation.RoomTypes.RoomType)
                {
                    prenotazionidettaglio dettaglio = new prenotazionidettaglio();
                    dbContext.Add(dettaglio);
                    dettaglio.prenotazioni = pren;
                    dettaglio.DataArrivo = DateTime.Parse(reservation.Arrival);
                    dettaglio.DataPartenza = DateTime.Parse(reservation.Departure);
                    prenotazionitipologie prenotipo = new prenotazionitipologie();
                    dbContext.Add(prenotipo);
                    tipologierisorse tipologia = LeggiTipologiaParametri(roomType.OriginCode, 15);
                    if (tipologia == null)
                    {
                        tipologia = new tipologierisorse();
                        // A room type created here gets a code cut to 10 characters, and that code
                        // becomes the detail row's description.
                        tipologia.Codice = roomType.OriginCode.Length > 10 ? roomType.OriginCode.Substring(0, 10) : roomType.OriginCode;
                        tipologia.Descrizione = roomType.Description;
                        tipologia.Tipo = "C";
                        dbContext.tipologierisorse.Add(tipologia);
                        s.AppendLine("Creata tipologia " + roomType.Description);
                    }
                    dettaglio.Descrizione = tipologia.Codice;
                    prenotipo.prenotazionidettaglio = dettaglio;
                    prenotipo.tipologierisorse = tipologia;
                    prenotipo.Quantita = Convert.ToInt32(roomType.Number);
                    // The guest count is adults plus children plus free adults.
                    prenotipo.NumeroOspiti = roomType.Adults + roomType.Children + roomType.FreeAdults;
                    ctrhotel controlloadebito = dbContext.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);
                    List<Addebititampone> aggtamp = new List<Addebititampone>();
                    double? last = null;
                    Addebititampone adt = new Addebititampone();
                    // Nights that follow each other with the same price are merged into one run,
                    // in list order. For example, 100, 100, 120 on days 1 to 3 gives 100 for days
                    // 1 to 2 and 120 for day 3. With 100, 120, 100, the same price is not
                    // adjacent, so three runs are made.
                    foreach (Price price in roomType.Price)
                    {
                        if (price.Value != last)
                        {
                            adt = new Addebititampone();
                            adt.Inizio = price.Date;
                            adt.Fine = price.Date;
                            adt.Importo = (decimal)price.Value;
                            adt.Arrangiamento = price.BoardBasis;
                            aggtamp.Add(adt);
                            last = (double)adt.Importo;
                        }
                        else
                        {
                            // Extending the current run moves its end date forward to the date of
                            // this price.
                            adt.Fine = price.Date;
                        }
                    }
                    foreach (Addebititampone adtn in aggtamp)
                    {
                        string codearr = adtn.Arrangiamento;
                        if (string.IsNullOrWhiteSpace(codearr))
                            codearr = "BB";
                        // The board code falls back to "BB" when it is blank. If no item matches,
                        // any item with a channel id is used, and then any item with a channel
                        // code. If none exists, articolo stays null and reading bridator periodicity
                        // fails.
                        articoli articolo = dbContext.articoli.FirstOrDefault(x => x.CodiceChannelManager == codearr);
                        if (articolo == null) articolo = dbContext.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                        if (articolo == null) articolo = dbContext.articoli.FirstOrDefault(x => x.CodiceChannelManager != null);
                        // One charge row is made per price run and attached to the current room
                        // detail.
                        prenotazioniaddebiti addebiti = new prenotazioniaddebiti();
                        dbContext.Add(addebiti);
                        addebiti.prenotazionidettaglio = dettaglio;
                        addebiti.articoli = articolo;
                        addebiti.reparti = rep;
                        addebiti.DataInizio = adtn.Inizio;
                        // fine inclusivo in channel. Nella ns telefonata di pranzo del 6/7 abbiamo detto l'esatto contrario. In ns desk giornoinizio - giorno fine
                        if (adtn.Fine != dettaglio.DataPartenza)
                            addebiti.DataFine = adtn.Fine.AddDays(-1);
                        else
                            addebiti.DataFine = null;
                        addebiti.Quantita = 1;
                        // Commission is taken off the price only when the agency has a rate and
                        // swCommissioneChannel is set. For example, 200 at 15 loses 30 and is
                        // stored as 170.
                        if (src.htlCommissione != null && src.swCommissioneChannel.GetValueOrDefault())
                        {
                            decimal ded = (adtn.Importo * src.htlCommissione.Value) / 100;
                            adtn.Importo -= ded;
                        }
                        addebiti.Valore = adtn.Importo;
                        // The charge type is "A" only for an agency whose relationship type is
                        // Commissionario; all other cases get "C".
                        if (src != null)
                            addebiti.Addebito = (src.htlTipoRapporto == (int)GestioneDati.TipiRapportoEnum.Commissionario) ? "A" : "C";
                        else
                            addebiti.Addebito = "C";
                        addebiti.TipoAddebito = "C";
                        // Periodicity is copied from the article picked by the fallbacks above.
                        addebiti.Periodicita = articolo.htlPeriodicita;

                    }

                }
                // Everything added above is written in one commit. If it fails, idpms stays null
                // and the returned text keeps only the creation lines collected so far.
                if (GestioneDB.Salvadati(dbContext))
                {
                    idpms = pren.Id;
                    // An updated booking returns no "inserted" line.
                    if (!iddamodificare.HasValue) s.AppendLine("Inserita prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione);
                    swnuoveoperazioni = true;
                    SalvaStorico(pren.Id, true);


                }
            }
            return s.ToString();
        }

        /// <summary>
        /// This variant finds the booking by channel number alone, whatever its status, so a
        /// booking already in "CA" is set to "CA" again and logged again.
        /// </summary>
        internal string CancellaPrenotazioneSysdat(BookingWebSite reservation, out int? idpms)
        {
            idpms = null;
            string ris = string.Empty;
            string resid = reservation.Number;
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                prenotazioni pren = dbContext.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid);
                if (pren != null)
                {
                    // A booking in status "CK" is left unchanged, idpms stays null, and the
                    // returned text reports that it is already checked in.
                    if (pren.Stato == "CK")
                    {
                        ris = "Prenotazione progressivo " + pren.Progressivo.ToString() + " - " + pren.Descrizione + " non cancellata perchè già in checkin";
                        return ris;
                    }
                    idpms = pren.Id;
                    pren.Stato = "CA";
                    if (GestioneDB.Salvadati(dbContext))
                    {
                        ris = "Cancellata prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione;
                        SalvaStorico(pren.Id, true);
                    }
                    else
                    {
                        ris = "Errore durante la cancellazione della prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione;
                    }
                }
                else
                {
                    // When no booking matches, the out id is set to the fixed value 9999 rather
                    // than left null.
                    idpms = 9999;
                    ris = "Impossibile cancellare la prenotazione nr. " + resid + " perchè non trovata o già cancellata";
                }
            }
            return ris;
        }
    }
}
