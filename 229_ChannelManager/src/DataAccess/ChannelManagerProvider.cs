/*
 * Imports a reservation from a channel-manager response into the hotel database, or overwrites an
 * existing reservation with it, and returns a text log of what happened. Checks reject past
 * check-ins and, for new bookings, duplicates and bookings without guests. The first guest is then
 * matched to a registry record or a new one is created, and likewise for the booking company's
 * agency. Each room stay becomes a detail line, each room type in it is mapped to a resource type,
 * and consecutive nightly rates with the same price are merged into charge rows. Everything is
 * saved in one context save, and only after it succeeds are the history and the caller's
 * new-operations flag updated.
 */
using System;
using System.Linq;
using System.Data.SqlClient;
using System.Data;
using static Libreria.FunzioniStringhe;
using System.Collections.Generic;
using Libreria.DataContext;
using Libreria;
using static Libreria.FunzioniNumeriche;
using Libreria.Model;
using static ChannelManager.FunzioniChannelManager;
using LibreriaHotel;
using System.Text;
using GestioneAnagrafica.Anagrafica;
using System.Windows.Forms;
using System.Xml.Serialization;
using ChannelManager.Model.BookingExpert;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        private int lastidcassa = 0;

        /// <summary>
        /// Overload for a brand-new reservation: passing a null id makes the main method run the
        /// duplicate and empty-guest checks and create a new record.
        /// </summary>
        public string SalvaPrenotazioneBE(HotelReservationResp hres, string resid, ref bool swnuoveoperazioni)
        {
            return SalvaPrenotazioneBE(hres, resid, null, ref swnuoveoperazioni);
        }

        /// <summary>
        /// Returns a human-readable log, not an id. When iddamodificare is set, the reservation
        /// with that Id is updated in place instead of a new one being added. swnuoveoperazioni is
        /// only ever set to true, and only after a successful save, so the caller can OR it across
        /// several calls.
        /// </summary>
        public string SalvaPrenotazioneBE(HotelReservationResp hres, string resid, int? iddamodificare, ref bool swnuoveoperazioni)
        {
            string rit;

            // This check runs before any other, so modifications with a past check-in are also
            // refused and nothing is written.
            if (hres.RoomStays.First().Start.Date < DateTime.Now.Date)
                rit = "Prenotazione nr. " + resid.ToString() + " non inserita perchè data checkin precedente alla data di scarico" + Environment.NewLine;
            else
            {

                StringBuilder sba = new StringBuilder();
                // Becomes false when a room type could not be mapped; it is passed on to
                // SalvaStorico after saving.
                bool swo = true;

                using (LibreriaDBContext context = new LibreriaDBContext())
                {
                    StringBuilder sb1 = new StringBuilder();

                    string checkid = resid.ToString();

                    // Duplicate and no-guest checks apply only to new reservations; an update
                    // trusts the existing record. A duplicate is a reservation with the same
                    // channel-manager id and state "CO".
                    if (iddamodificare == null)
                    {
                        var res = context.prenotazioni.FirstOrDefault(x => x.IdChannelManager == checkid && x.Stato == "CO");
                        if (res != null)
                        {
                            rit = "Prenotazione nr. " + checkid + " non inserita perchè già presente in archivio" + Environment.NewLine;
                            return rit;
                        }

                        if (hres.Guests.Count() == 0)
                        {
                            rit = "Prenotazione nr. " + checkid + " non inserita perchè senza ospiti" + Environment.NewLine;
                            return rit;
                        }
                    }

                    // Name and surname are cut to 20 and 24 characters before the lookup, so the
                    // match against existing registry records uses the cut values together with
                    // the e-mail.
                    string nome = Libreria.FunzioniStringhe.SubString(hres.Guests.First().GivenName, 0, 20);
                    string cognome = Libreria.FunzioniStringhe.SubString(hres.Guests.First().Surname, 0, 24);
                    string email = hres.Guests.First().Email;
                    
                    var anagrafica = context.anagrafica.FirstOrDefault(x => x.Nome == nome && x.Cognome == cognome && x.IndirizzoEmail== email);
                    // A new guest record gets address cut to 35 characters and a display name
                    // built as surname then name; it is only added to the context here and saved
                    // with the rest at the end.
                    if (anagrafica == null)
                    {
                        anagrafica = new Libreria.Model.anagrafica();
                        anagrafica.Nome = nome;
                        anagrafica.Cognome = cognome;
                        anagrafica.NumeroTelefono1 = hres.Guests.First().PhoneNumber;
                        anagrafica.IndirizzoLegale = Libreria.FunzioniStringhe.SubString(hres.Guests.First().AddressLine,0,35);
                        anagrafica.LocalitaLegale = hres.Guests.First().CityName;
                        anagrafica.RagionprineVane = cognome + " " + nome;
                        anagrafica.IndirizzoEmail = hres.Guests.First().Email;
                        anagrafica.TipoSoggetto = "09";
                        context.anagrafica.Add(anagrafica);
                    }

                    // Every note line from the response goes into the reservation's general notes,
                    // one per line.
                    foreach (string s in hres.Note)
                    {
                        sb1.AppendLine(s);
                    }

                    clifor agenzia = null;
                    int ctrcodice = 0;

                    // Only for this licence value: some company codes are rewritten to others, and
                    // ctrcodice records which structure id to use later. 0 means unchanged, 1, 2
                    // or 5 replace hres.IdStruttura, and 5 also adds a voucher prefix.
                    if (Libreria.InfoGlobali.LicenzaUso == "876")
                    {
                        ctrcodice = 1;
                        if (hres.Company.CompanyCode == 12947)
                        {
                            hres.Company.CompanyCode = 7645;
                            ctrcodice = 2;
                        }
                        if (hres.Company.CompanyCode == 12945)
                        {
                            hres.Company.CompanyCode = 7645;
                            ctrcodice = 5;
                        }
                        if (hres.Company.CompanyCode == 12939)
                        {
                            hres.Company.CompanyCode = 13098;
                            ctrcodice = 2;
                        }
                        if (hres.Company.CompanyCode == 7642)
                        {
                            hres.Company.CompanyCode = 13098;
                            ctrcodice = 5;
                        }
                        if (hres.Company.CompanyCode == 18187)
                        {
                            hres.Company.CompanyCode = 18188;
                            ctrcodice = 2;
                        }
                    }

                    // A company code of 0 means no agency, so pren.clifor stays null and charges
                    // default to "C".
                    if (hres.Company.CompanyCode != 0)
                    {
                        // Virtual bookings are kept apart from normal ones by appending the digit
                        // 1 to the code, so 1234 becomes 12341; one code is exempt.
                        if (hres.swVirtual)
                        {
                            if(hres.Company.CompanyCode!= 9840)
                                hres.Company.CompanyCode = int.Parse(hres.Company.CompanyCode.ToString() + "1");
                        }

                        agenzia = context.clifor.FirstOrDefault(x => x.IdChannelManager == hres.Company.CompanyCode);
                        // A missing agency is created with a type-10 registry record holding only
                        // the company name, using the same value for Codice and IdChannelManager
                        // so later imports find it.
                        if (agenzia == null)
                        {
                            anagrafica ntpanagrafica = new Libreria.Model.anagrafica();
                            ntpanagrafica.RagionprineVane = hres.Company.CompanyName;
                            ntpanagrafica.TipoSoggetto = "10";
                            context.anagrafica.Add(ntpanagrafica);

                            agenzia = new Libreria.Model.clifor();
                            agenzia.anagrafica = ntpanagrafica;
                            agenzia.htlTipoCliente = 12971;
                            agenzia.htlTipoRapporto = 12978;
                            agenzia.IdChannelManager = hres.Company.CompanyCode;
                            agenzia.Codice = hres.Company.CompanyCode;
                            context.clifor.Add(agenzia);
                            sba.AppendLine("Creata agenzia " + hres.Company.CompanyName);
                        }
                    }

                    prenotazioni pren = null;
                    if (iddamodificare != null)
                    {
                        pren = context.prenotazioni.FirstOrDefault(x => x.Id == iddamodificare);
                        // On update the booking date changes only if LastModifyDateTime parses;
                        // otherwise the stored date is kept.
                        if (DateTime.TryParse(hres.LastModifyDateTime, out DateTime d))
                            pren.DataPrenotazione = d;
                    }
                    else
                    {
                        pren = new Libreria.Model.prenotazioni();
                        context.prenotazioni.Add(pren);
                        // A new reservation is added to the context first and gets its progressive
                        // number here; the booking date comes from the response's creation time.
                        pren.Progressivo = AssegnaProgressivo();
                        pren.DataPrenotazione = hres.CreatedTime;
                    }
                    // The description uses the full, uncut surname and given name, unlike the
                    // registry lookup.
                    pren.Descrizione = hres.Guests.First().Surname + " " + hres.Guests.First().GivenName;
                    pren.IdChannelManager = resid.ToString();
                    pren.Voucher = resid;
                    // Code 5 marks the voucher with the "MC - " prefix and is then turned into 1,
                    // so the structure id assigned below is 1.
                    if (ctrcodice == 5)
                    {
                        pren.Voucher = "MC - " + resid;
                        ctrcodice = 1;
                    }
                    var carta = hres.Guests.First().CreditCard;
                    // The first two characters of ExpireDate become the month and the rest the
                    // year, both parsed as bytes.
                    if (carta != null)
                    {
                        pren.CCIntestatario = SubString(carta.CardHolderName, 0, 40);
                        pren.CCNumero = carta.CardNumber;
                        pren.CCScadenzaMese = byte.Parse(carta.ExpireDate.Substring(0, 2));
                        pren.CCScadenzaAnno = byte.Parse(carta.ExpireDate.Substring(2));
                    }
                    pren.Stato = "CO";
                    pren.anagrafica = anagrafica;
                    pren.DataInizio = hres.RoomStays.First().Start;     
                    pren.DataFine = hres.RoomStays.First().End;
                    // A non-zero ctrcodice, set only by the licence-specific remapping, overrides
                    // the structure id from the response.
                    pren.IdStrutturaRicettiva = ctrcodice == 0 ? hres.IdStruttura : ctrcodice;     
                    pren.clifor = agenzia;
                    // Agency defaults are copied only when set, and the commission only when it is
                    // non-zero, so existing reservation values are not blanked on update.
                    if (agenzia != null)
                    {
                        if(agenzia.htlCommissione!=null && agenzia.htlCommissione != 0.0m)
                            pren.Commissione = agenzia.htlCommissione;
                        if (agenzia.htlIdCtrHotel != null)
                            pren.IdCtrHotel = agenzia.htlIdCtrHotel;
                        if (agenzia.htlCanale != null)
                            pren.IdCanale = agenzia.htlCanale;
                        if (agenzia.htlMercato!= null)
                            pren.IdMercato = agenzia.htlMercato;
                    }
                    pren.NoteGenerali = sb1.ToString();

                    // Each room stay becomes one detail line, but bridator arrival and departure always
                    // come from the first room stay.
                    foreach (var room in hres.RoomStays)
                    {
                        var prendet = new Libreria.Model.prenotazionidettaglio();
                        // Detail lines are always added to the reservation's collection; on update
                        // they are appended next to any existing ones.
                        pren.prenotazionidettaglio.Add(prendet);

                        prendet.DataArrivo = hres.RoomStays.First().Start;
                        prendet.DataPartenza = hres.RoomStays.First().End;

                        articoli art = null;

                        // The department is looked up once per room stay, and the first one with
                        // production type 1 is used for every charge created below.
                        reparti rep = context.reparti.Where(x => x.TipoProduzione == 1).FirstOrDefault(); //recupera reparto non associabile ad articoli (forzato il primo)

                        foreach (var rs in room.RoomTypes)
                        {
                            int codtip = 0;
                            // For codes with a hyphen only the part before it is used, so "123-45"
                            // gives 123. Without a hyphen the whole code must be numeric.
                            if (rs.RoomTypeCode.Contains("-"))
                            {
                                string ts = rs.RoomTypeCode.Substring(0, rs.RoomTypeCode.IndexOf("-"));
                                codtip = int.Parse(ts);
                                if (codtip == 1021788)
                                    codtip = 1021787;
                            }
                            else
                                codtip = int.Parse(rs.RoomTypeCode);

                            // Only for this licence value: listed room codes force the agency with
                            // Codice 1, and the agency fields are copied onto the reservation
                            // again. The switch then folds many room codes into one representative
                            // code per group so charges land on the same resource type. The
                            // reassigned agenzia stays in effect for later room types and for the
                            // charge kind below.
                            if (Libreria.InfoGlobali.LicenzaUso == "92")
                            {
                                if (codtip == 83467 || codtip == 83462 || codtip == 83466 || codtip == 83463 || codtip == 83464 || codtip == 83465)
                                    agenzia = context.clifor.FirstOrDefault(x => x.Codice == 1);            //Diretto per forzatura agenzia

                                if (agenzia != null)
                                {
                                    pren.clifor = agenzia;
                                    if (agenzia.htlCommissione != null && agenzia.htlCommissione != 0.0m)
                                        pren.Commissione = agenzia.htlCommissione;
                                    if (agenzia.htlIdCtrHotel != null)
                                        pren.IdCtrHotel = agenzia.htlIdCtrHotel;
                                    if (agenzia.htlCanale != null)
                                        pren.IdCanale = agenzia.htlCanale;
                                    if (agenzia.htlMercato != null)
                                        pren.IdMercato = agenzia.htlMercato;
                                }

                                //Per raggruppare le tipologie di camere per l'addebito dei servizi alberghieri
                                switch (codtip)
                                {
                                    case 29606:
                                    case 29607:
                                    case 29608:
                                    case 29609:
                                    case 55823:
                                        codtip = 29606;
                                        break;
                                    case 29562:    //Premium
                                    case 29563:
                                    case 29564:
                                    case 29565:
                                    case 81287:
                                    case 83467:
                                        codtip = 29562;
                                        break;
                                    case 29556:    //De luxe
                                    case 29557:
                                    case 29560:
                                    case 29561:
                                    case 81280:
                                        codtip = 29556;
                                        break;
                                    case 29570:    //Suite duplex
                                    case 29571:
                                    case 29572:
                                    case 29573:
                                    case 81281:
                                        codtip = 29570;
                                        break;
                                    case 29566:    //Superior
                                    case 29567:
                                    case 29568:
                                    case 29569:
                                    case 65317:   //Premium Superior
                                    case 66235:
                                    case 81282:
                                    case 83462:
                                        codtip = 29566;
                                        break;
                                    case 29614:    //Deluxe Veranda
                                    case 29615:
                                    case 29616:
                                    case 29617:
                                    case 80799:
                                    case 80802:
                                    case 80803:
                                    case 81283:
                                    case 83466:
                                        codtip = 29616;
                                        break;
                                    case 80798:
                                    case 80801:
                                        codtip = 29570;
                                        break;
                                    case 29540:    //Standard
                                    case 29541:
                                    case 29542:
                                    case 29543:
                                    case 81284:
                                    case 83463:
                                        codtip = 29540;
                                        break;
                                    case 29544:    //Giardino
                                    case 29545:
                                    case 29546:
                                    case 29547:
                                    case 65318:   //Premium Giardino
                                    case 66236:
                                    case 81285:
                                    case 83464:
                                        codtip = 29544;
                                        break;
                                    case 29610:    //Maisonette
                                    case 29611:
                                    case 29612:
                                    case 29613:
                                    case 81286:
                                    case 83465:
                                        codtip = 29610;
                                        break;
                                }
                            }

                            // Single code remapping that applies only under this licence value,
                            // after the hyphen handling.
                            if (Libreria.InfoGlobali.LicenzaUso == "876")
                                if (codtip == 1021759)
                                    codtip = 1921789;                                      

                            // Lookup order: resource type by channel-manager id, then through the
                            // parameter-based lookup, and only if both fail a new type is created.
                            tipologierisorse tipologia = context.tipologierisorse.FirstOrDefault(x => x.IdChannelManager == codtip);
                            if (tipologia == null)
                                tipologia = LeggiTipologiaParametri(codtip.ToString(), true);
                            if (tipologia == null)
                            {
                                try
                                {
                                    // The new type keeps the raw room code, cut to 10 characters,
                                    // with a placeholder description and type "C", and is logged
                                    // so it can be completed by hand.
                                    tipologia = new Libreria.Model.tipologierisorse();
                                    tipologia.Codice = rs.RoomTypeCode;
                                    if (tipologia.Codice.Length > 10)
                                        tipologia.Codice = tipologia.Codice.Substring(0, 10);
                                    tipologia.IdChannelManager = codtip;
                                    tipologia.Descrizione = "Nuova tipologia";
                                    tipologia.Tipo = "C";
                                    context.tipologierisorse.Add(tipologia);
                                    sba.AppendLine("Creata tipologia " + rs.RoomTypeCode);
                                }
                                catch (Exception ec)
                                {
                                    tipologia = null;
                                    sba.AppendLine("Errore durante la mappatura della tipologia " + rs.RoomTypeCode);
                                    swo = false;
                                }
                            }

                            // The article comes from the meal-plan code; if none matches, the
                            // first article that has any channel-manager id is used.
                            art = context.articoli.FirstOrDefault(x => x.IdChannelManager == rs.MealPlanCode);
                            if(art==null)
                                art = context.articoli.Where(x => x.IdChannelManager != null).FirstOrDefault();

                            // When a room stay has several room types, the detail description ends
                            // up as the last type's description.
                            prendet.Descrizione = tipologia.Descrizione;

                            var pretipo = new Libreria.Model.prenotazionitipologie();
                            context.Add(pretipo);
                            pretipo.prenotazionidettaglio = prendet;
                            pretipo.tipologierisorse = tipologia;
                            // Guest count is adults plus children from the room stay; without a
                            // count the link is still created and a warning is logged.
                            pretipo.Quantita = rs.NumberOfUnits;

                            if (room.GuestCount != null)
                                pretipo.NumeroOspiti = room.GuestCount.Adulti + room.GuestCount.Bambini;
                            else
                                sba.AppendLine("Prenotazione voucher " + pren.Voucher + " senza ospiti");
                            pretipo.prenotazionidettaglio = prendet;

                            var ctrhotel = context.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);

                            // Charges are collected per room type, so rates of different room
                            // types are never merged.
                            List<Addebititampone> addebiti = new List<Addebititampone>();

                            decimal prezzoprec = 0.0m;
                            Addebititampone ntpaddebito = null;

                            // Rates are sorted by date so the run-merging below sees nights in
                            // order.
                            var xmerge = room.Rates.OrderBy(x => x.EffectiveDate);
                            foreach (var rt in xmerge)
                            {
                                // When only the net amount is given, the gross is computed from
                                // the hotel-services VAT rate and rounded to 2 decimals; for
                                // example 100 at 10% gives 110.00.
                                if (rt.Base.AmountAfterTax == 0 && rt.Base.AmountBeforeTax != 0)
                                {
                                    string codiva = VarieHotel.GetObviTix().CodiceIvaServiziAlberghieri;
                                    var codiceiva = context.codiciiva.FirstOrDefault(x => x.Codice == codiva);
                                    if (codiceiva != null && codiceiva.Aliquota != null)
                                        rt.Base.AmountAfterTax = Arrotonda(rt.Base.AmountBeforeTax * (1 + ((decimal)codiceiva.Aliquota) / 100), 2);
                                }

                                // A new charge starts whenever the gross price differs from the
                                // previous night; equal prices only move Fine forward. Nights
                                // priced 80, 80, 90 give two charges: 80 over the first two nights
                                // and 90 on the third.
                                if (rt.Base.AmountAfterTax != prezzoprec)
                                {
                                    ntpaddebito = new Addebititampone();
                                    ntpaddebito.Inizio = rt.EffectiveDate;
                                    ntpaddebito.Quantita = rt.UnitMultiplier;
                                    ntpaddebito.Importo = rt.Base.AmountAfterTax;
                                    ntpaddebito.Fine = rt.EffectiveDate;
                                    addebiti.Add(ntpaddebito);
                                    prezzoprec = rt.Base.AmountAfterTax;
                                }
                                else
                                    ntpaddebito.Fine = rt.EffectiveDate;
                            }

                            // Each merged price run becomes one reservation charge tied to the
                            // detail line, the chosen article and the department.
                            var merge2 = addebiti.OrderBy(x => x.Inizio);
                            foreach (var rt in merge2)
                            {
                                prenotazioniaddebiti preaddeb = new Libreria.Model.prenotazioniaddebiti();
                                context.Add(preaddeb);
                                preaddeb.prenotazionidettaglio = prendet;
                                preaddeb.articoli = art;
                                preaddeb.reparti = rep;
                                preaddeb.DataInizio = rt.Inizio;
                                // DataFine is set only when the run ends before the last night
                                // (the day before departure), so a run covering the stay to the
                                // end has no end date.
                                if (rt.Fine != prendet.DataPartenza.AddDays(-1))
                                    preaddeb.DataFine = rt.Fine;

                                preaddeb.Quantita = rt.Quantita;
                                preaddeb.Valore = rt.Importo;
                                // Charge kind is "A" only for an agency with relationship type
                                // 12975; every other agency, or no agency, gives "C".
                                preaddeb.Addebito = agenzia != null ? (agenzia.htlTipoRapporto == 12975 ? "A" : "C") : "C";
                                preaddeb.Periodicita = art.htlPeriodicita;

                                preaddeb.TipoAddebito = "C";
                            }
                        }
                    }

                    // Everything added to the context above is written in this single save. If it
                    // fails, the flag stays unchanged, no history is written, and the log holds
                    // only the earlier messages.
                    if (GestioneDB.Salvadati(context))
                    {
                        swnuoveoperazioni = true;
                        if (iddamodificare == null)
                            sba.AppendLine("Inserita prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione);
                        // Runs after the save so the reservation has its database Id; swo tells
                        // the history step whether any room type failed to map.
                        SalvaStorico(pren.Id, swo);
                    }
                }

                // The returned text holds every creation, warning and insertion message collected
                // in sba.
                rit = sba.ToString();
            }

            return rit;
        }
    }
}
