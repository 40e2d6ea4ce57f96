/*
 * Stores one channel reservation as a booking in the local database, either inserting a new
 * booking or overwriting the booking whose Id is passed in. The guest becomes an anagrafica
 * record, the booking company is matched to a clifor or created as a new agency, and each room
 * stay becomes a detail row with a room-type row and charge rows. Charge rows are built from runs
 * of equal nightly prices, then adjusted by client commission or licence-specific discounts. Every
 * entity is added to one context and written in a single GestioneDB.Salvadati call, after which
 * history saving and, for some licences, automatic assignment run. The returned text is a log of
 * what was created, or of why nothing was inserted.
 */
using LibreriaWS;
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using ChannelManager.Model;
using Microsoft.EntityFrameworkCore;
using System.Data.Common;
using System.Net.Http;
using static LibreriaWS.welbeza;
using Controlli;
using ChannelManager.Controlli;
using System.Net.NetworkInformation;
using System.Text.Json;
using Microsoft.EntityFrameworkCore.DataEncryption;
using Telerik.Windows.Controls.Spreadsheet;
using LibreriaHotel;
using ChannelManager.Model.RestaurantManager;
using System.Net.Http.Headers;
using System.Security.AccessControl;
using DateTime = System.DateTime;
using static Controlli.ControlliSemantici;
using static Libreria.FunzioniNumeriche;
using ctrh = Libreria.Model.ctrhotel;
using ChannelManager.Check;
using Microsoft.EntityFrameworkCore.Diagnostics;
using System.Diagnostics.Metrics;
using Telerik.Windows.Controls.Map;
using System.Net.Http.Json;
using Telerik.Windows.Diagrams.Core;
using System.Windows.Media.Animation;
using Soap.HNet.D.ServicesForOTAInterface.WcfServices;
using System.Runtime.Serialization.Formatters.Binary;
using ChannelManager.Model.RateTigerNewVersion;
using Libreria.Model.Pagamenti;
using Microsoft.Win32;
using static ChannelManager.DataAccess.HotelAttributi;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        #region Prenotazioni

        /// <summary>
        /// Passing null in iddamodificare inserts a new booking, and any other value updates the
        /// booking with that Id. idpms receives the booking Id after a successful save or on a
        /// duplicate hit, and stays null when the save fails. swnuoveoperazioni is only ever set to
        /// true here, never reset. The reservation must carry at least one HotelReservationID,
        /// UniqueID, ResGuest with a profile and RoomStay, because they are read with First() or
        /// [0], which throw on empty input.
        /// </summary>
        public string SalvaPrenotazioneVerticalBooking(HotelReservationType reservation, int idstruttura, out int? idpms, int? iddamodificare, ref bool swnuoveoperazioni)
        {
            // An out parameter must be assigned before any return, and null tells the caller that
            // no booking Id is available.
            idpms = null;
            string voucher = reservation.ResGlobalInfo.HotelReservationIDs[0].ResID_Value;
            var res_extension = reservation.TPA_Extensions;
            // resid is the channel's booking identifier. The duplicate check compares it, and it
            // is stored as the booking's IdChannelManager.
            string resid = reservation.UniqueID[0].ID;

            // Collects the lines that are returned to the caller as the outcome of the import.
            StringBuilder log = new StringBuilder();
            // A single context holds every read and every new entity, so the guest, agency, room
            // types, booking and charges linked below are saved together.
            using (var ctx = new LibreriaDBContext())
            {
                    // The duplicate check runs only on insert. An existing confirmed booking with
                    // the same channel id returns bridator id through idpms and adds nothing.
                    if (iddamodificare == null)
                    {
                        // Only bookings in state "CO" count as duplicates, so a stored booking
                        // with the same channel id in another state does not block a new insert.
                        var verifica = ctx.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato == "CO");
                        if (verifica != null)
                        {
                            idpms = verifica.Id;
                            return $"Prenotazione voucher {voucher} non inserita perchè già presente in archivio" + Environment.NewLine;
                        }
                    }

                    #region anagrafica

                    // A new guest record is built on update as well as on insert, and the booking
                    // is re-pointed to it further down.
                    anagrafica ana = new anagrafica();

                    // Only the first guest's first profile is read. RagionprineVane becomes
                    // Cognome, a space, then Nome.
                    if (reservation.ResGuests.First().Profiles.First().Profile.Customer.PersonName.Count() != 0)
                    {
                        ana.Nome = FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.PersonName.First().GivenName.First(), 20).Trim();
                        ana.Cognome = FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.PersonName.First().Surname, 20).Trim();
                        ana.TipoSoggetto = "09";
                        ana.RagionprineVane = ana.Cognome + " " + ana.Nome;
                    }
                    // Address is skipped when it is null or empty. AddressLine is checked on its
                    // own, and CityName is read without a check.
                    if (reservation.ResGuests.First().Profiles.First().Profile.Customer.Address != null && reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.Count() != 0)
                    {
                        if (reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.First().AddressLine != null) ana.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.First().AddressLine.First(), 35).Trim();
                        ana.LocalitaLegale = FunzioniStringhe.PadRight(reservation.ResGuests.First().Profiles.First().Profile.Customer.Address.First().CityName, 35).Trim();
                    }
                    // Only the first email entry is kept.
                    if (reservation.ResGuests.First().Profiles.First().Profile.Customer.Email != null && reservation.ResGuests.First().Profiles.First().Profile.Customer.Email.FirstOrDefault() != null) ana.IndirizzoEmail = reservation.ResGuests.First().Profiles.First().Profile.Customer.Email.First().Value;


                    // The guest record is added even when no name, address or email could be read.
                    ctx.anagrafica.Add(ana);

                    #endregion

                    #region clifor

                    // cli stays null when there is no company profile, and then the booking has no
                    // client and its charges fall back to "C".
                    clifor cli = null;
                    if (reservation.ResGlobalInfo.Profiles.Count() != 0 && reservation.ResGlobalInfo.Profiles.First().Profile.CompanyInfo != null)
                    {
                        var compagniainfo = reservation.ResGlobalInfo.Profiles.First().Profile.CompanyInfo;
                        string compcode = compagniainfo.CompanyName.First().Code;
                        int? compcodeint = null;

                        // The order of these rewrites matters. A "MOBILE" code first becomes
                        // "WEBSITE", and with LicenzaUso "1062" the next line turns it into
                        // "CCPNAD".
                        if (compcode == "ebookers" || compcode == "TRAVELOCITY" || compcode == "WOTIF" || compcode == "1430162" || compcode == "CheapTickets" || compcode == "American Express Travel" || compcode == "4552808") compcode = "5054347";
                        if (compcode == "MOBILE" || compcode == "TABLET") compcode = "WEBSITE";
                        if (compcode == "WEBSITE" && InfoGlobali.LicenzaUso == "1062") compcode = "CCPNAD";
                        if (compcode == "WEBSITE" && InfoGlobali.LicenzaUso == "963") compcode = "9993003";
                        if (compcode == "FOX" && InfoGlobali.LicenzaUso == "1052") compcode = "CCSTRY";

                        // All-digit codes are matched on the integer IdChannelManager, and any
                        // other code is matched on the string CodiceChannelManager. Clearing
                        // compcode after a successful parse means a new agency is keyed by the
                        // number alone.
                        if (Regex.IsMatch(compcode, @"^\d+$"))
                        {
                            // If int.Parse overflows, for example on a twelve-digit code, compcode
                            // is still set and compcodeint is null, so a new agency is created
                            // below with the string code.
                            try
                            {
                                compcodeint = int.Parse(compcode);
                                compcode = null;
                                // For LicenzaUso "733" a few ids are rewritten before the lookup,
                                // so the client search and any new agency use the rewritten id.
                                if (InfoGlobali.LicenzaUso == "733" && compcodeint == 9606020) compcodeint = 9006020;
                                if (InfoGlobali.LicenzaUso == "733" && (compcodeint == 4552808 || compcodeint == 143016)) compcodeint = 5054347;
                                cli = ctx.clifor.FirstOrDefault(x => x.IdChannelManager == compcodeint);
                                // Only these two ids go through the pay-at-hotel check, which
                                // reads the reservation comments for known phrases.
                                if (compcodeint == 5054347 || compcodeint == 9606020)
                                {
                                    bool pagamentoinstruttura = false;
                                    if (reservation.ResGlobalInfo.Comments != null)
                                    {
                                        foreach (var commento in reservation.ResGlobalInfo.Comments)
                                        {
                                            foreach (var elemento in commento.Items)
                                            {
                                                var testo = elemento as FormattedTextTextType;
                                                // The first matching text ends both loops, because
                                                // one match is enough to mark the booking as paid at
                                                // the hotel.
                                                if (testo != null && (testo.Value.Contains("Payment: Payment at the hotel") || testo.Value.Contains("Payment From Guest") || testo.Value.Contains("Payment: Hotel Collect") || testo.Value.Contains("Gli ospiti pagheranno in struttura")))
                                                {
                                                    pagamentoinstruttura = true;
                                                    break;
                                                }
                                            }
                                            if (pagamentoinstruttura) break;
                                        }
                                    }

                                    // With LicenzaUso "733" or "1024", a pay-at-hotel booking gets
                                    // a fixed client by Codice. Other licences swap the id for 11
                                    // or 15 and search again. If that search finds nothing, a new
                                    // agency is created below with the swapped id, for example 11.
                                    if (InfoGlobali.LicenzaUso == "733" || InfoGlobali.LicenzaUso == "1024")
                                    {
                                        if (pagamentoinstruttura)
                                        {
                                            switch (InfoGlobali.LicenzaUso)
                                            {
                                                case "733":
                                                    cli = ctx.clifor.FirstOrDefault(x => x.Codice == 59);
                                                    break;
                                                case "1024":
                                                    cli = ctx.clifor.FirstOrDefault(x => x.Codice == 1);
                                                    break;
                                            }
                                        }
                                    }
                                    else if (pagamentoinstruttura)
                                    {
                                        if (compcodeint == 9606020) compcodeint = 11;
                                        else if (compcodeint == 5054347) compcodeint = 15;
                                        cli = ctx.clifor.FirstOrDefault(x => x.IdChannelManager == compcodeint);
                                    }
                                }
                            }
                            catch (Exception)
                            {
                                cli = null;
                            }
                        }
                        else
                        {
                            cli = ctx.clifor.FirstOrDefault(x => x.CodiceChannelManager == compcode);
                        }

                        // An agency is created only when a code was present and nothing matched.
                        // Bridator name comes from the company short name.
                        if (cli == null && (compcodeint != null || compcode != null))
                        {
                            anagrafica anaagenzia = new anagrafica();
                            anaagenzia.RagionprineVane = compagniainfo.CompanyName.First().CompanyShortName;
                            anaagenzia.TipoSoggetto = "10";
                            ctx.anagrafica.Add(anaagenzia);

                            cli = new clifor();
                            cli.anagrafica = anaagenzia;
                            if (compcodeint != null) cli.IdChannelManager = compcodeint;
                            if (compcode != null) cli.CodiceChannelManager = compcode;
                            // The new agency's Codice is one above the highest existing Codice.
                            // For example, a highest value of 812 gives 813.
                            cli.Codice = ctx.clifor.OrderByDescending(x => x.Codice).First().Codice + 1;
                            cli.htlTipoCliente = 12971;
                            ctx.clifor.Add(cli);
                            log.AppendLine($"Creata agenzia {anaagenzia.RagionprineVane}");
                        }
                    }

                    #endregion
                    prenotazioni pre = null;
                    // On update, the existing booking is loaded and bridator fields are overwritten. On
                    // insert, a new booking gets the next progressive number.
                    if (iddamodificare != null) pre = ctx.prenotazioni.FirstOrDefault(x => x.Id == iddamodificare);
                    else
                    {
                        pre = new prenotazioni();
                        ctx.Add(pre);
                        // The progressive number is assigned only to new bookings, so an update
                        // keeps the one it already has.
                        pre.Progressivo = AssegnaProgressivo();
                    }

                    // The channel's last modification time is stored as the booking date, so an
                    // update refreshes it.
                    pre.DataPrenotazione = reservation.LastModifyDateTime;
                    pre.Descrizione = ana.RagionprineVane.ToUpper();
                    pre.IdChannelManager = resid;
                    // The voucher is cut to its first 30 characters, and a shorter voucher is
                    // stored as is.
                    if (voucher != null && voucher.Length > 30) voucher = voucher.Substring(0, 30);
                    pre.Voucher = voucher;
                    // The state is always set to "CO", so an updated booking will also stop later
                    // inserts with the same channel id.
                    pre.Stato = "CO";
                    pre.anagrafica = ana;
                    pre.DataInizio = DateTime.Parse(reservation.RoomStays.First().TimeSpan.Start);
                    pre.DataFine = DateTime.Parse(reservation.RoomStays.First().TimeSpan.End);
                    pre.IdStrutturaRicettiva = idstruttura;
                    pre.clifor = cli;
                    // Client defaults are copied only when they are set, and a zero commission is
                    // ignored. On update, values the client lacks keep what the booking already
                    // had.
                    if (cli != null)
                    {
                        if (cli.htlCommissione != null && cli.htlCommissione != 0) pre.Commissione = cli.htlCommissione;
                        if (cli.htlIdCtrHotel != null) pre.IdCtrHotel = cli.htlIdCtrHotel;
                        if (cli.htlCanale != null) pre.IdCanale = cli.htlCanale;
                        if (cli.htlMercato != null) pre.IdMercato = cli.htlMercato;
                    }

                    // Every formatted text item in every comment becomes one line of the notes.
                    // This replaces any notes the booking had before.
                    StringBuilder note = new StringBuilder();
                    if (reservation.ResGlobalInfo.Comments != null)
                    {
                        foreach (var comment in reservation.ResGlobalInfo.Comments)
                        {
                            foreach (var item in comment.Items)
                            {
                                var t = item as LibreriaWS.welbeza.FormattedTextTextType;
                                if (t != null)
                                    note.AppendLine(t.Value);
                            }
                        }
                    }
                    pre.NoteGenerali = note.ToString();


                    // The department is read once and shared by every charge row, and it is null
                    // when no department has TipoProduzione 1.
                    var reparto = ctx.reparti.FirstOrDefault(x => x.TipoProduzione == 1);
                    // Each room stay gets its own detail row linked to the booking.
                    foreach (var stay in reservation.RoomStays)
                    {
                        prenotazionidettaglio predett = new prenotazionidettaglio();
                        ctx.Add(predett);
                        predett.prenotazioni = pre;
                        predett.DataArrivo = DateTime.Parse(reservation.RoomStays.First().TimeSpan.Start);
                        predett.DataPartenza = DateTime.Parse(reservation.RoomStays.First().TimeSpan.End);

                        prenotazionitipologie pretipo = new prenotazionitipologie();
                        ctx.Add(pretipo);
                        // Every pairing of room type and rate plan in the stay is processed, so
                        // the charge rows are built once per pairing.
                        foreach (var roomtype in ((RoomStayType)stay).RoomTypes)
                        {
                            foreach (var rateplan in ((RoomStayType)stay).RatePlans)
                            {

                                // The room type is looked up through the parameter mapping first,
                                // and by bridator code if that fails. A mapped type is reloaded by Id
                                // so the entity comes from this context.
                                var tipologia = LeggiTipologiaParametri(roomtype.RoomTypeCode, 15);
                                // With LicenzaUso "951", a "DLX" room moves the whole booking to
                                // structure 2.
                                if (InfoGlobali.LicenzaUso == "951" && roomtype.RoomTypeCode == "DLX") pre.IdStrutturaRicettiva = 2;
                                if (tipologia == null) tipologia = ctx.tipologierisorse.FirstOrDefault(x => x.Codice == roomtype.RoomTypeCode);
                                else
                                    tipologia = ctx.tipologierisorse.FirstOrDefault(x => x.Id == tipologia.Id);
                                if (tipologia == null)
                                {
                                    tipologia = new tipologierisorse();
                                    // A new room type gets a code of at most 10 characters. The
                                    // full channel code is kept as bridator description.
                                    tipologia.Codice = roomtype.RoomTypeCode.Length > 10 ? roomtype.RoomTypeCode.Substring(0, 10) : roomtype.RoomTypeCode;
                                    tipologia.Descrizione = roomtype.RoomTypeCode;
                                    tipologia.Tipo = "C";
                                    ctx.tipologierisorse.Add(tipologia);
                                    log.AppendLine($"Creata tipologia {roomtype.RoomTypeCode}");
                                }
                                // The detail description holds the code of the last room type
                                // processed for this stay.
                                predett.Descrizione = tipologia.Codice;
                                pretipo.prenotazionidettaglio = predett;

                                pretipo.tipologierisorse = tipologia;
                                pretipo.Quantita = Convert.ToInt32(roomtype.NumberOfUnits);

                                int ospiti = 0;
                                // Guest counts are summed, so entries of 2 and 1 give 3. A
                                // non-numeric count makes Int32.Parse throw.
                                foreach (var roomrate in ((RoomStayType)stay).GuestCounts.GuestCount)
                                {
                                    ospiti += Int32.Parse(roomrate.Count);
                                }
                                pretipo.NumeroOspiti = ospiti;

                                ctrh ctr = ctx.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);

                                var listacostiall = new List<ChannelManager.Model.RateTiger.Addebititampone>();

                                decimal? total = null;

                                ChannelManager.Model.RateTiger.Addebititampone neil = new ChannelManager.Model.RateTiger.Addebititampone();
                                // Only rates for the current room type are read. Consecutive
                                // nights with the same after-tax price are merged into one charge,
                                // so prices of 100, 100 and 120 give two charges.
                                foreach (var roomrate in ((RoomStayType)stay).RoomRates.RoomRate.Where(x => x.RoomTypeCode == roomtype.RoomTypeCode))
                                {
                                    if (roomrate.RatePlanCode.Contains("NR_") && InfoGlobali.LicenzaUso == "709") pre.Avviso = "Attenzione prenotazione prepagata";
                                    // When the channel sends only the net amount, the gross amount
                                    // is worked out from the hotel-services VAT rate and rounded
                                    // to 2 decimals. For example, 100 at 10% gives 110.00. If the
                                    // VAT code or bridator rate is missing, the after-tax amount stays
                                    // 0.
                                    if (roomrate.Rates.First().Base.AmountAfterTax == 0 && roomrate.Rates.First().Base.AmountBeforeTax != 0)
                                    {
                                        var codiva = VarieHotel.GetObviTix().CodiceIvaServiziAlberghieri;
                                        var civa = ctx.codiciiva.FirstOrDefault(x => x.Codice == codiva);
                                        if (civa != null && civa.Aliquota != null)
                                        {
                                            // The computed gross amount is written back into the
                                            // reservation, so the price comparison and the charge
                                            // below both use it.
                                            roomrate.Rates.First().Base.AmountAfterTax = (roomrate.Rates.First().Base.AmountBeforeTax * (1 + (civa.Aliquota.Value / 100)))
                                                    .Arrotonda(2);
                                        }


                                    }
                                    // total starts as null, so the first rate always opens a
                                    // charge. Prices are compared only with the previous run, so
                                    // 100, 120 and 100 give three charges.
                                    if (roomrate.Rates.First().Base.AmountAfterTax != total)
                                    {
                                        neil = new ChannelManager.Model.RateTiger.Addebititampone();
                                        neil.Inizio = roomrate.Rates.First().EffectiveDate;
                                        neil.Fine = roomrate.Rates.First().ExpireDate;
                                        neil.Importo = roomrate.Rates.First().Base.AmountAfterTax;

                                        // The arrangement comes from the outer rate plan's code,
                                        // not from the room rate itself.
                                        neil.Arrangiamento = rateplan.RatePlanCode;

                                        listacostiall.Add(neil);
                                        total = neil.Importo;
                                    }
                                    else
                                    {
                                        // neil still refers to the object last added to
                                        // listacostiall, so moving bridator end date here extends the
                                        // charge already in the list.
                                        neil.Fine = roomrate.Rates.First().ExpireDate;
                                    }
                                }
                                decimal? tot = null;
                                try
                                {
                                    tot = reservation.ResGlobalInfo.Total.AmountAfterTax;
                                }
                                catch (NullReferenceException)
                                {

                                }

                                // Each merged price run becomes one charge row on the detail.
                                foreach (var item in listacostiall)
                                {
                                        string codearr = item.Arrangiamento;
                                        if (string.IsNullOrWhiteSpace(codearr)) codearr = "BB";
                                        // The code is split on '_' when it contains one, otherwise
                                        // on spaces. "NR_HB_FLEX" yields "HB", while "ROOMONLY"
                                        // matches no token and falls back to "BB".
                                        char ch = codearr.Contains('_') ? '_' : ' ';

                                        codearr = codearr.Split(ch).ToList().FirstOrDefault(x => x == "RO" || x == "BB" || x == "HB" || x == "FB");
                                        if (codearr == null) codearr = "BB";

                                        // The article is looked up by the arrangement code first.
                                        // Failing that, the first article with any
                                        // IdChannelManager is used, then the first with any
                                        // CodiceChannelManager.
                                        var ar = ctx.articoli.FirstOrDefault(x => x.CodiceChannelManager == codearr);
                                        if (ar == null) ar = ctx.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                                        if (ar == null) ar = ctx.articoli.FirstOrDefault(x => x.CodiceChannelManager != null);


                                        prenotazioniaddebiti pa = new prenotazioniaddebiti();
                                        ctx.Add(pa);
                                        pa.prenotazionidettaglio = predett;

                                        pa.articoli = ar;
                                        pa.reparti = reparto;
                                        pa.DataInizio = item.Inizio;
                                        // A charge that ends before departure gets bridator last
                                        // charged day, which is the day before item.Fine. If Fine
                                        // is the 10th, DataFine is the 9th. A charge running up to
                                        // departure gets a null end.
                                        if (item.Fine != predett.DataPartenza)
                                        {
                                            pa.DataFine = item.Fine.AddDays(-1);
                                        }
                                        else
                                        {
                                            pa.DataFine = null;
                                        }

                                        pa.Quantita = 1;

                                        // When commission is charged on the channel, it is taken
                                        // off the nightly amount. For example, 200 at 15 becomes
                                        // 170.
                                        if (cli != null && cli.htlCommissione != null && cli.swCommissioneChannel == true)
                                        {
                                            decimal commissione = item.Importo * cli.htlCommissione.Value / 100;
                                            item.Importo -= commissione;
                                        }
                                        else if (cli != null)
                                        {
                                            // These adjustments change item.Importo in place. A
                                            // 20% cut turns 100 into 80, an 18% cut turns 100 into
                                            // 82, and the LicenzaUso "23" rule turns 100 into
                                            // 110.00.
                                            if (InfoGlobali.LicenzaUso == "733" && cli.Codice == 405)
                                            {
                                                decimal sconto = item.Importo * 0.20m;
                                                item.Importo -= sconto;
                                            }
                                            if ((InfoGlobali.LicenzaUso == "733" && cli.Codice == 3) || cli.Codice == 494)
                                            {
                                                decimal sconto = item.Importo * 0.18m;
                                                item.Importo -= sconto;
                                            }
                                            if (InfoGlobali.LicenzaUso == "23" && cli.Codice == 5215)
                                            {
                                                item.Importo = (item.Importo * 1.1m).Arrotonda(2);
                                            }
                                        }

                                        // The stored value is the price after the commission or
                                        // discount applied above.
                                        pa.Valore = item.Importo;


                                        // The charge is "A" only for a client whose
                                        // htlTipoRapporto is 12975, and "C" in every other case,
                                        // including when there is no client.
                                        if (cli != null) pa.Addebito = cli.htlTipoRapporto == 12975 ? "A" : "C";
                                        else pa.Addebito = "C";
                                        pa.TipoAddebito = "C";
                                        pa.Periodicita = ar.htlPeriodicita;

                                }


                            }
                        }
                    }

                    // Everything added to the context is written here. If the save fails, the log
                    // is returned with idpms still null and no history is written.
                    if (GestioneDB.Salvadati(ctx))
                    {
                        idpms = pre.Id;
                        if (iddamodificare == null) log.AppendLine($"Inserita prenotazione progressivo {pre.Progressivo} {pre.Descrizione}");
                        swnuoveoperazioni = true;
                        // History and automatic assignment run only after a successful save, using
                        // the booking's saved Id.
                        SalvaStorico(pre.Id, true);
                        if (InfoGlobali.LicenzaUso == "1062" || InfoGlobali.LicenzaUso == "1064" || InfoGlobali.LicenzaUso == "727" || InfoGlobali.LicenzaUso == "1090")
                        {
                            AssegnazioneAutomaticaChannel(pre.Id);
                        }
                    }

            }

            // An update that saves without creating an agency or room type returns an empty log,
            // since the insert line is written only for new bookings.
            return log.ToString();
        }

			#endregion
		}
}
