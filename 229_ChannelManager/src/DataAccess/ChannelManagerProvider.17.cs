/*
 * Turns one SiteMinder hotel reservation into local booking records: a guest registry entry, an
 * agency matched or created from the booking channel code, the booking header, and for each room
 * stay a detail row with its room type link and its per-period charges. Every new or changed
 * entity is attached to a single LibreriaDBContext, and nothing reaches the database until
 * GestioneDB.Salvadati runs at the end. Log lines about created agencies, room types and inserted
 * bookings build up in a StringBuilder and come back as the return value. On a successful save,
 * the new booking id goes out through idpms and the caller's swnuoveoperazioni flag is set.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Libreria.DataContext;
using Libreria.Model;
using System.Data.SqlClient;
using System.Data;
using Libreria;
using System.Windows;
using System.Net.Http;
using ChannelManager.Model.BookingExpert;
using Microsoft.EntityFrameworkCore;
using LibreriaHotel;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Inserts a booking when iddamodificare is null and rewrites the booking with that Id
        /// otherwise. idpms stays null unless the final save succeeds. swnuoveoperazioni is only
        /// ever set to true here, never reset, so the caller can share one flag across several
        /// reservations.
        /// </summary>
        public string SalvaPrenotazioneSiteMinder(LibreriaWS.WSSiteMinder.PmsXchangeService.HotelReservationType reservation, int idstruttura, out int? idpms, int? iddamodificare, ref bool swnuoveoperazioni)
        {
            idpms = null;
            // The voucher comes from the first hotel reservation id and the duplicate key from the
            // first UniqueID, so both arrays must have at least one element or indexing throws.
            string codicevoucher = reservation.ResGlobalInfo.HotelReservationIDs[0].ResID_Value;
            string resid = reservation.UniqueID[0].ID;

            StringBuilder sb = new StringBuilder();

            using (var ctx = new LibreriaDBContext())
            {
                // The duplicate check runs only on insert: a confirmed booking ("CO") with the
                // same channel id makes the method return a single message and write nothing.
                if (iddamodificare == null)
                {
                    var esistente = ctx.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato == "CO");
                    if (esistente != null)
                        return "Prenotazione voucher " + codicevoucher + " non inserita perchè già presente in archivio" + Environment.NewLine;
                }

                // A new guest registry record is created and added on every call, updates
                // included, and the booking is linked to this new record further down.
                anagrafica ospite = new anagrafica();

                //Salvo prima l'anagrafico
                if (reservation.ResGuests.First().Profiles.First().Profile.Customer.PersonName.Count() != 0)
                {
                    ospite.Nome = Libreria.FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.PersonName.First().GivenName.First(), 20).Trim();
                    ospite.Cognome = Libreria.FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.PersonName.First().Surname, 20).Trim();
                    ospite.TipoSoggetto = "09";
                    // The display name is "surname name" and later becomes the upper-case booking
                    // description.
                    ospite.RagionprineVane = ospite.Cognome + " " + ospite.Nome;
                }

                // Street and city are read only from the first address, and the street only when
                // AddressLine is present.
                if (reservation.ResGuests.First().Profiles.First().Profile.Customer.Address != null && reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.Count() != 0)
                {
                    if (reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.First().AddressLine != null)
                        ospite.IndirizzoLegale = Libreria.FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.First().AddressLine.First(), 35).Trim();
                    ospite.LocalitaLegale = Libreria.FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.First().CityName, 35).Trim();
                }

                if (reservation.ResGuests.First().Profiles.First().Profile.Customer.Email != null && reservation.ResGuests.First().Profiles.First().Profile.Customer.Email.FirstOrDefault() != null)
                    ospite.IndirizzoEmail = reservation.ResGuests.First().Profiles.First().Profile.Customer.Email.First().Value;

                ctx.anagrafica.Add(ospite);
                //Salvo poi il cliente fornitore agenzia

                clifor agenzia = null;
                // Collects the text of every room type's additional details; it goes into the
                // general notes and is also searched for the half-board wording.
                var briefnote = string.Empty;
                // Any exception while reading channel data or resolving the agency is caught
                // below, so the booking is still built; agenzia keeps whatever value it had when
                // the exception occurred, possibly null.
                try
                {
                    var compcode = reservation.POS[0].BookingChannel.CompanyName.Code;
                    // An EXP booking is filed under EXPV unless one of bridator room stay comments
                    // mentions "expedia collect".
                    if (compcode == "EXP")
                    {
                        compcode = "EXPV";
                        if (reservation.RoomStays != null)
                            foreach (var rs in reservation.RoomStays)
                            {
                                if (rs.Comments != null)
                                    foreach (var com in rs.Comments)
                                    {
                                        foreach (LibreriaWS.WSSiteMinder.PmsXchangeService.FormattedTextTextType com2 in com.Items)
                                        {
                                            if (com2.Value.ToLower().Contains("expedia collect"))
                                                compcode = "EXP";
                                            // This break leaves the inner loop after its first
                                            // item, so only the first text item of each comment is
                                            // checked for "expedia collect".
                                            break;
                                        }
                                    }
                            }
                    }

                    foreach (var rooom in reservation.RoomStays)
                    {
                        foreach (var roo in rooom.RoomTypes)
                        {
                            if (roo.AdditionalDetails != null)
                                foreach (var additdet in roo.AdditionalDetails)
                                {
                                    if ((object[])additdet.DetailDescription.Items != null)
                                        foreach (var add in (object[])additdet.DetailDescription.Items)
                                        {
                                            if (add is LibreriaWS.WSSiteMinder.PmsXchangeService.FormattedTextTextType)
                                            {
                                                var formatt = add as LibreriaWS.WSSiteMinder.PmsXchangeService.FormattedTextTextType;
                                                // Under licence "1032", a BDC booking whose details
                                                // mention free cancellation is filed under the
                                                // separate code BDCHC, which is why this runs before
                                                // the agency lookup.
                                                if (formatt.Value.ToLower().Contains("il cliente può cancellare gratuitamente") && compcode == "BDC")
                                                    if (InfoGlobali.LicenzaUso == "1032")
                                                        compcode = "BDCHC";
                                                briefnote += formatt.Value + Environment.NewLine;
                                            }
                                        }
                                }
                        }
                    }

                    // The agency is matched on the channel company code. A new agency and bridator
                    // registry record are created only when no match exists and the code is not
                    // empty.
                    agenzia = ctx.clifor.FirstOrDefault(x => x.CodiceChannelManager == compcode);
                    if (agenzia == null && !string.IsNullOrEmpty(compcode))
                    {
                        var age = new anagrafica();
                        age.RagionprineVane = reservation.POS[0].BookingChannel.CompanyName.Value;
                        age.TipoSoggetto = "10";
                        ctx.anagrafica.Add(age);

                        agenzia = new clifor();
                        agenzia.anagrafica = age;
                        agenzia.CodiceChannelManager = compcode;
                        // The new agency code is one more than the highest existing one, so if the
                        // top code is 500 the new agency gets 501. With an empty clifor table
                        // First throws, and the catch below swallows it.
                        agenzia.Codice = ctx.clifor.OrderByDescending(x => x.Codice).First().Codice + 1;
                        // New agencies get fixed customer type 12971. Their commission, hotel
                        // treatment, channel and market fields stay empty until someone edits the
                        // agency.
                        agenzia.htlTipoCliente = 12971;

                        ctx.clifor.Add(agenzia);
                        sb.AppendLine("Creata agenzia " + age.RagionprineVane);
                    }
                }
                catch (Exception)
                {
                }

                // Inizio a prepare la prenotazione
                prenotazioni prenotazione = null;
                // When updating, the existing booking is loaded and bridator fields are overwritten.
                // When inserting, a new booking is created.
                if (iddamodificare != null)
                    prenotazione = ctx.prenotazioni.FirstOrDefault(x => x.Id == iddamodificare);
                else
                {
                    prenotazione = new prenotazioni();
                    ctx.prenotazioni.Add(prenotazione);
                    prenotazione.Progressivo = AssegnaProgressivo();
                }
                prenotazione.Progressivo = AssegnaProgressivo();


                // The booking date is the last-modified time, falling back to the creation time
                // when the channel leaves it at DateTime.MinValue.
                prenotazione.DataPrenotazione = reservation.LastModifyDateTime;
                if (reservation.LastModifyDateTime == DateTime.MinValue)
                    prenotazione.DataPrenotazione = reservation.CreateDateTime;
                prenotazione.Descrizione = ospite.RagionprineVane.ToUpper();
                prenotazione.IdChannelManager = resid;
                prenotazione.Voucher = codicevoucher;
                prenotazione.Stato = "CO";
                prenotazione.anagrafica = ospite;
                // Start and end dates come from the first room stay only and are parsed with the
                // current culture's DateTime.Parse rules.
                prenotazione.DataInizio = DateTime.Parse(reservation.RoomStays.First().TimeSpan.Start);
                prenotazione.DataFine = DateTime.Parse(reservation.RoomStays.First().TimeSpan.End);
                prenotazione.IdStrutturaRicettiva = idstruttura;
                prenotazione.clifor = agenzia;
                // Defaults stored on the agency fill the booking: commission only when set and
                // non-zero, the other fields whenever they are not null.
                if (agenzia != null)
                {
                    if (agenzia.htlCommissione != null && agenzia.htlCommissione != 0)
                        prenotazione.Commissione = agenzia.htlCommissione;
                    if (agenzia.htlIdCtrHotel != null)
                        prenotazione.IdCtrHotel = agenzia.htlIdCtrHotel;
                    if (agenzia.htlCanale != null)
                        prenotazione.IdCanale = agenzia.htlCanale;
                    if (agenzia.htlMercato != null)
                        prenotazione.IdMercato = agenzia.htlMercato;
                }

                // Collects the text items of the reservation-level comments, one per line. Items
                // that are not formatted text are skipped by the as-cast.
                StringBuilder sb3 = new StringBuilder();
                if (reservation.ResGlobalInfo.Comments != null)
                    foreach (var com in reservation.ResGlobalInfo.Comments)
                    {
                        foreach (var com2 in (object[])com.Items)
                        {
                            var txt = com2 as LibreriaWS.WSSiteMinder.PmsXchangeService.FormattedTextTextType;
                            if (txt != null)
                                sb3.AppendLine(txt.Value);
                        }
                    }
                // The general notes hold the room detail texts first, then a blank separator line,
                // then the global comments.
                prenotazione.NoteGenerali = briefnote + Environment.NewLine + sb3.ToString();

                // The first department with production type 1 is shared by every charge created
                // below.
                var repproduzione = ctx.reparti.FirstOrDefault(x => x.TipoProduzione == 1);

                // Each room stay gets its own detail row and one room type link row. The link row
                // is reused for every room type and rate plan pair inside it, so the last pair's
                // values are the ones left on it.
                foreach (var stanza in reservation.RoomStays)
                {
                    var dettaglio = new prenotazionidettaglio();
                    ctx.Add(dettaglio);
                    dettaglio.prenotazioni = prenotazione;

                    dettaglio.DataArrivo = DateTime.Parse(reservation.RoomStays.First().TimeSpan.Start);
                    dettaglio.DataPartenza = DateTime.Parse(reservation.RoomStays.First().TimeSpan.End);

                    var tipr = new prenotazionitipologie();
                    ctx.Add(tipr);
                    foreach (var roomtype in stanza.RoomTypes)
                    {
                        foreach (var rate in stanza.RatePlans)
                        {
                            // When the parameter lookup finds a room type, the row is fetched
                            // again by Id through ctx so the object linked below belongs to this
                            // context. Otherwise the match is on the channel code.
                            var tipologia = LeggiTipologiaParametri(roomtype.RoomTypeCode, 15);
                            if (tipologia == null)
                                tipologia = ctx.tipologierisorse.FirstOrDefault(x => x.Codice == roomtype.RoomTypeCode);
                            else
                                tipologia = ctx.tipologierisorse.FirstOrDefault(x => x.Id == tipologia.Id);
                            if (tipologia == null)
                            {
                                tipologia = new tipologierisorse();
                                // Codes longer than 15 characters are cut to their first 15, while
                                // the description keeps the full channel code.
                                tipologia.Codice = roomtype.RoomTypeCode.Length > 15 ? roomtype.RoomTypeCode.Substring(0, 15) : roomtype.RoomTypeCode;
                                tipologia.Descrizione = roomtype.RoomTypeCode;
                                tipologia.Tipo = "C";
                                ctx.tipologierisorse.Add(tipologia);
                                sb.AppendLine("Creata tipologia " + roomtype.RoomTypeCode);
                            }
                            dettaglio.Descrizione = tipologia.Descrizione;

                            tipr.prenotazionidettaglio = dettaglio;
                            tipr.tipologierisorse = tipologia;
                            // The room count comes from the room type. If it is zero, it is taken
                            // from the first matching room rate below.
                            tipr.Quantita = Convert.ToInt32(roomtype.NumberOfUnits);

                            // Guest count is the sum of every GuestCount entry, so 2 adults plus 1
                            // child give 3. It stays 0 when the stay has no guest counts.
                            var numerog = 0;
                            if (stanza.GuestCounts != null)
                            {
                                foreach (var gc in stanza.GuestCounts.GuestCount)
                                {
                                    numerog += int.Parse(gc.Count);
                                }
                            }
                            tipr.NumeroOspiti = numerog;

                            var aliqiva = ctx.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);
                            List<Addebititampone> addebiti = new List<Addebititampone>();
                            // Starting at zero means the first night always opens a period unless
                            // bridator price is exactly zero.
                            decimal prezzoprec = 0;
                            Addebititampone addperiodo = null;
                            // The charge article is the one marked with channel id 1, switched to
                            // the one with id 2 for half board under licence "1032".
                            var tipoarticolo = ctx.articoli.FirstOrDefault(x => x.IdChannelManager == 1);
                            if (InfoGlobali.LicenzaUso == "1032" && (roomtype.RoomType.ToUpper().Contains("MEZZA PENSIONE") || briefnote.ToUpper().Contains("MEZZA PENSIONE")))
                                // metto 2 perchè c'è le mezze pensione dove ci sono i campi per aggiungere i pasti extra
                                tipoarticolo = ctx.articoli.FirstOrDefault(x => x.IdChannelManager == 2);

                            // Only room rates for the current room type code are used. Their
                            // nightly rates are taken in date order so the price periods build up
                            // chronologically.
                            foreach (var avail in stanza.RoomRates.RoomRate.Where(x => x.RoomTypeCode == roomtype.RoomTypeCode))
                            {
                                if (tipr.Quantita == 0)
                                    tipr.Quantita = Convert.ToInt32(avail.NumberOfUnits);

                                foreach (var rates in avail.Rates.OrderBy(x => x.EffectiveDate))
                                {
                                    // When the channel sends only the net amount, the gross is
                                    // rebuilt from the hotel services VAT code and rounded to two
                                    // decimals. For example, a net of 100 at a 10 rate gives
                                    // 110.00. If that code or bridator rate is missing, the amount
                                    // stays at zero.
                                    if (rates.Total.AmountAfterTax == 0 && rates.Total.AmountBeforeTax != 0)
                                    {
                                        var codiva = VarieHotel.GetObviTix().CodiceIvaServiziAlberghieri;
                                        var aliquota = ctx.codiciiva.FirstOrDefault(x => x.Codice == codiva);
                                        if (aliquota != null && aliquota.Aliquota != null)
                                            rates.Total.AmountAfterTax = Libreria.FunzioniNumeriche.Arrotonda(rates.Total.AmountBeforeTax * ((decimal)1 + (aliquota.Aliquota.Value / 100)), 2);
                                    }
                                    // Consecutive nights with the same gross price are merged into
                                    // one charge period, and a new period starts whenever the
                                    // price changes. For example, nights at 80, 80, 95, 80 give
                                    // three periods: 80 for the first two nights, 95 for the third
                                    // and 80 for the fourth. A later night at the same price as an
                                    // earlier one still opens bridator own period unless it directly
                                    // follows it.
                                    if (rates.Total.AmountAfterTax != prezzoprec)
                                    {
                                        // Each period starts with quantity 1, and later nights
                                        // with the same price only move its end date forward.
                                        addperiodo = new Addebititampone();
                                        addperiodo.Inizio = rates.EffectiveDate;
                                        addperiodo.Quantita = 1;
                                        addperiodo.Importo = rates.Total.AmountAfterTax;
                                        addperiodo.Fine = rates.EffectiveDate;
                                        addebiti.Add(addperiodo);
                                        prezzoprec = rates.Total.AmountAfterTax;
                                    }
                                    else
                                    {
                                        addperiodo.Fine = rates.EffectiveDate;
                                    }
                                }
                            }

                            // One booking charge is created per price period, linked to the room
                            // stay's detail row, article and production department.
                            foreach (var add in addebiti.OrderBy(x => x.Inizio))
                            {
                                var addebito = new prenotazioniaddebiti();

                                ctx.Add(addebito);
                                addebito.prenotazionidettaglio = dettaglio;
                                addebito.articoli = tipoarticolo;
                                addebito.reparti = repproduzione;

                                addebito.DataInizio = add.Inizio;
                                // The end date is left unset when the period reaches the night
                                // before departure. With arrival on the 10th and departure on the
                                // 13th, a period ending on the 12th has no DataFine.
                                if (add.Fine != dettaglio.DataPartenza.AddDays(-1))
                                    addebito.DataFine = add.Fine;
                                addebito.Quantita = add.Quantita;
                                addebito.Valore = add.Importo;
                                // Charges are billed to the agency only when bridator relationship type
                                // is 12975. Otherwise they go to the customer.
                                addebito.Addebito = agenzia != null && agenzia.htlTipoRapporto.GetValueOrDefault() == 12975 ? "A" : "C";
                                addebito.Periodicita = tipoarticolo.htlPeriodicita;
                                // Charges created here are all marked with type "C" and take their
                                // periodicity from the chosen article.
                                addebito.TipoAddebito = "C";
                            }
                        }
                    }
                }


                // Everything added to ctx in this method is written by this one call. Booking id,
                // history and automatic assignment run only after it reports success.
                if (GestioneDB.Salvadati(ctx))
                {
                    swnuoveoperazioni = true;
                    idpms = prenotazione.Id;
                    if (iddamodificare == null)
                        sb.AppendLine("Inserita prenotazione progressivo " + prenotazione.Progressivo + " " + prenotazione.Descrizione);
                    // The history record is written only after the save, because it needs the
                    // booking Id that the save assigns.
                    SalvaStorico(prenotazione.Id, true);
                    // Under licence "727" the saved booking is passed straight to automatic
                    // channel assignment.
                    if (InfoGlobali.LicenzaUso == "727")
                    {
                        AssegnazioneAutomaticaChannel(prenotazione.Id);
                    }
                }
            }
            // Returns the collected log lines. The result is an empty string when nothing was
            // created and the booking was an update, or when the save failed without any creation
            // messages.
            return sb.ToString();
        }

    }
}
