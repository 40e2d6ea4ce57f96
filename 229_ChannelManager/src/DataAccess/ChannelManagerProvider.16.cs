/*
 * Imports channel-manager reservations into the hotel database and answers booking queries.
 * SalvaPrenotazioneRateTiger turns one RateTiger reservation into a guest record, an optional
 * agency record, a confirmed reservation with one detail row and its room types, then saves
 * everything in one call and logs history. A modification cancels the stored confirmed reservation
 * and then saves the incoming one again. The cancel and lookup helpers find reservations by the
 * channel-manager id kept as text in IdChannelManager. GetBookingRules builds minimum-stay periods
 * for one hotel contract, and the last method forwards a SiteMinder reservation to a wider
 * overload.
 */
namespace ChannelManager.DataAccess
{
    using ChannelManager.Model;
    using Libreria;
    using Libreria.DataContext;
    using Libreria.Model;
    using LibreriaHotel;
    using LibreriaWS.WSSiteMinder.PmsXchangeService;
    using Microsoft.EntityFrameworkCore;
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Linq;
    using System.Text;

    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Returns a log of what was created, or a refusal text when the reservation is already
        /// stored. All entities are added to one context and saved together at the end, so nothing
        /// is written unless that save succeeds.
        /// </summary>
        public string SalvaPrenotazioneRateTiger(Model.RateTiger.HotelReservation hres, int resid)
        {
            StringBuilder retLog = new StringBuilder();
            bool swok = true;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                StringBuilder sb = new StringBuilder();
                string checkid = resid.ToString();
                // A reservation counts as already present only while its state is "CO". A
                // cancelled copy ("CA") does not block a new insert, which is what lets
                // ModificaPrenotazioneRateTiger save again.
                prenotazioni checkpren = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == checkid && x.Stato == "CO");
                if (checkpren != null)
                {
                    return "Prenotazione nr. " + checkid + " non inserita perchè già presente in archivio" + Environment.NewLine;
                }
                // The guest is matched on the first guest's name cut to 20 characters, surname cut
                // to 24 and the exact email. The same cut values are stored on a new record, so a
                // later import of the same guest finds it again.
                string nome = FunzioniStringhe.SubString(hres.Guests.First().GivenName, 0, 20);
                string cognome = FunzioniStringhe.SubString(hres.Guests.First().Surname, 0, 24);
                string email = hres.Guests.First().Email;
                anagrafica anag = db.anagrafica.FirstOrDefault(x => x.Nome == nome && x.Cognome == cognome && x.IndirizzoEmail == email);
                if (anag == null)
                {
                    anag = new anagrafica
                    {
                        Nome = nome,
                        Cognome = cognome,
                        NumeroTelefono1 = hres.Guests.First().PhoneNumber,
                        IndirizzoLegale = FunzioniStringhe.SubString(hres.Guests.First().AddressLine, 0, 35),
                        LocalitaLegale = hres.Guests.First().CityName,
                        RagionprineVane = cognome + " " + nome,
                        IndirizzoEmail = hres.Guests.First().Email,
                        TipoSoggetto = "09"
                    };
                    // Card data is written to a new guest only. ExpireDate is read as two month
                    // digits followed by the year, so "0527" gives month 5 and year 27.
                    Model.RateTiger.CreditCard cc = hres.RoomStays.Select(x => x.PaymentCard).FirstOrDefault();
                    if (cc != null)
                    {
                        // For company code 133000 with "VIRTUAL" in the holder name, or 224000
                        // with "VCC", the card goes into the notes text instead of the card
                        // fields, and the guest's address and city are cleared.
                        if ((hres.Company.CompanyCode == 133000 && cc.CardHolderName.Contains("VIRTUAL"))
                            || (hres.Company.CompanyCode == 224000 && cc.CardHolderName.Contains("VCC")))
                        {
                            sb.AppendLine(cc.CardHolderName + " " + cc.CardNumber + "Expire date : " + cc.ExpireDate.Substring(0, 2) + "/" + cc.ExpireDate.Substring(2));
                            anag.IndirizzoLegale = null;
                            anag.LocalitaLegale = null;
                        }
                        else
                        {
                            anag.CCIntestatario = FunzioniStringhe.SubString(cc.CardHolderName, 0, 40);
                            anag.CCNumero = cc.CardNumber;
                            anag.CCScadenzaMese = byte.Parse(cc.ExpireDate.Substring(0, 2));
                            anag.CCScadenzaAnno = byte.Parse(cc.ExpireDate.Substring(2));
                        }
                    }
                    db.anagrafica.Add(anag);
                }
                // Notes are scanned before the agency lookup, so a "HOTELCOLLECT" note turns code
                // 133000 into 133001 and the agency is then looked up or created under 133001.
                foreach (string nota in hres.Note)
                {
                    if (hres.Company.CompanyCode == 133000 && nota.ToUpper().Contains("HOTELCOLLECT"))
                    {
                        hres.Company.CompanyCode = 133001;
                    }
                    sb.AppendLine(nota);
                }
                clifor cliAgenzia = null;
                // A company code of 0 means no agency, so the reservation keeps a null clifor.
                if (hres.Company.CompanyCode != 0)
                {
                    cliAgenzia = db.clifor.FirstOrDefault(x => x.IdChannelManager == hres.Company.CompanyCode);
                    if (cliAgenzia == null)
                    {
                        anagrafica anag1 = new anagrafica()
                        {
                            RagionprineVane = hres.Company.CompanyName,
                            TipoSoggetto = "10"
                        };
                        db.anagrafica.Add(anag1);
                        // A missing agency is created from the company name, with the company code
                        // used as both IdChannelManager and Codice.
                        cliAgenzia = new clifor()
                        {
                            anagrafica = anag1,
                            htlTipoCliente = 12971,
                            htlTipoRapporto = 12978,
                            IdChannelManager = hres.Company.CompanyCode,
                            Codice = hres.Company.CompanyCode
                        };
                        db.clifor.Add(cliAgenzia);
                        retLog.AppendLine("Creata agenzia " + hres.Company.CompanyName);
                    }
                }
                // AssegnaProgressivo supplies the reservation number. Start and end dates come
                // from the first room stay only.
                prenotazioni pren = new prenotazioni
                {
                    Progressivo = AssegnaProgressivo(),
                    DataPrenotazione = hres.CreatedTime,
                    Descrizione = hres.Guests.First().Surname + " " + hres.Guests.First().GivenName,
                    IdChannelManager = resid.ToString(),
                    Voucher = hres.UniqueID.ID,
                    Stato = "CO",
                    anagrafica = anag,
                    DataInizio = hres.RoomStays.First().Start,
                    DataFine = hres.RoomStays.First().End,
                    IdStrutturaRicettiva = hres.IdStruttura,
                    clifor = cliAgenzia,
                };
                // Commission, contract, channel and market are copied from the agency when it has
                // them. A commission of zero is skipped.
                if (cliAgenzia != null)
                {
                    if (cliAgenzia.htlCommissione != null && cliAgenzia.htlCommissione != 0)
                        pren.Commissione = cliAgenzia.htlCommissione;
                    if (cliAgenzia.htlIdCtrHotel != null)
                        pren.IdCtrHotel = cliAgenzia.htlIdCtrHotel;
                    if (cliAgenzia.htlCanale != null)
                        pren.IdCanale = cliAgenzia.htlCanale;
                    if (cliAgenzia.htlMercato != null)
                        pren.IdMercato = cliAgenzia.htlMercato;
                }
                // NoteGenerali takes the notes text at this point, so only text appended before
                // this line reaches the reservation.
                pren.NoteGenerali = sb.ToString();
                if (anag != null)
                {
                    // Repeats the card check from the guest block, but fills the card fields on
                    // the reservation itself. Unlike the guest block, this runs for existing
                    // guests too.
                    Model.RateTiger.CreditCard cc = hres.RoomStays.Select(x => x.PaymentCard).FirstOrDefault();
                    if (cc != null)
                    {
                        if ((hres.Company.CompanyCode == 133000 && cc.CardHolderName.Contains("VIRTUAL"))
                            || (hres.Company.CompanyCode == 224000 && cc.CardHolderName.Contains("VCC")))
                        {
                            sb.AppendLine(cc.CardHolderName + " " + cc.CardNumber + "Expire date : " + cc.ExpireDate.Substring(0, 2) + "/" + cc.ExpireDate.Substring(2));
                        }
                        else
                        {
                            pren.CCIntestatario = FunzioniStringhe.SubString(cc.CardHolderName, 0, 40);
                            pren.CCNumero = cc.CardNumber;
                            pren.CCScadenzaMese = byte.Parse(cc.ExpireDate.Substring(0, 2));
                            pren.CCScadenzaAnno = byte.Parse(cc.ExpireDate.Substring(2));
                        }
                    }
                }
                db.prenotazioni.Add(pren);
                // A single detail row holds all rooms and rates. Its arrival and departure are
                // those of the first room stay.
                prenotazionidettaglio predett = new prenotazionidettaglio();
                pren.prenotazionidettaglio.Add(predett);
                predett.DataArrivo = hres.RoomStays.First().Start;
                predett.DataPartenza = hres.RoomStays.First().End;
                // The same article and department are used for every charge: the first article
                // with a channel-manager id and the first department with TipoProduzione 1.
                var arti = db.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                reparti reparto = db.reparti.FirstOrDefault(x => x.TipoProduzione == 1);
                foreach (var room in hres.RoomStays)
                {
                    foreach (var roomrate in room.RoomRates)
                    {
                        // Room types are resolved first through LeggiTipologiaParametri. A match
                        // is read again by Id through db, so the type linked below comes from this
                        // context. With no match, the code is looked up directly.
                        tipologierisorse tip = LeggiTipologiaParametri(roomrate.RoomTypeCode);
                        if (tip == null)
                            tip = db.tipologierisorse.FirstOrDefault(x => x.Codice == roomrate.RoomTypeCode);
                        else
                        {
                            int idtip = tip.Id;
                            tip = db.tipologierisorse.FirstOrDefault(x => x.Id == idtip);
                        }

                        if (tip == null)
                        {
                            try
                            {
                                tip = new tipologierisorse
                                {
                                    Codice = roomrate.RoomTypeCode,
                                    Descrizione = roomrate.RoomTypeCode,
                                    Tipo = "C",
                                };
                                // Codice holds at most 10 characters, while Descrizione keeps the
                                // full code. For example, "SUPERIORDOUBLE" is stored as Codice
                                // "SUPERIORDO".
                                if (tip.Codice.Length > 10)
                                    tip.Codice = tip.Codice.Substring(0, 10);
                                db.tipologierisorse.Add(tip);
                                retLog.AppendLine("Creata tipologia " + roomrate.RoomTypeCode);
                            }
                            catch (Exception)
                            {
                                tip = null;
                                retLog.AppendLine("Errore durante la mappatura della tipologia " + roomrate.RoomTypeCode);
                                swok = false;
                            }
                        }
                        // Each room rate overwrites the detail description, so the last rate
                        // processed decides it.
                        predett.Descrizione = tip.Descrizione;
                        prenotazionitipologie prenTip = new prenotazionitipologie
                        {
                            prenotazionidettaglio = predett,
                            tipologierisorse = tip,
                            Quantita = roomrate.NumberOfUnits,
                            NumeroOspiti = room.GuestCount.Adulti + room.GuestCount.Bambini
                        };
                        ctrhotel ctrhotel = db.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);
                        List<Model.RateTiger.Addebititampone> addebiti = new List<Model.RateTiger.Addebititampone>();
                        decimal prActual = 0;
                        Model.RateTiger.Addebititampone ad = null;
                        foreach (var tariffa in roomrate.Rates)
                        {
                            // When a rate has only a pre-tax amount, the after-tax amount is built
                            // from the VAT code set for hotel services. For example, 100 with a
                            // rate of 10 gives 110.00.
                            if (tariffa.Base.AmountAfterTax == 0 && tariffa.Base.AmountBeforeTax != 0)
                            {
                                string codiva = VarieHotel.GetObviTix().CodiceIvaServiziAlberghieri;
                                codiciiva iva = db.codiciiva.FirstOrDefault(x => x.Codice == codiva);
                                if (iva != null && iva.Aliquota != null)
                                {
                                    tariffa.Base.AmountAfterTax = FunzioniNumeriche.Arrotonda(tariffa.Base.AmountBeforeTax * (1 + (iva.Aliquota.Value / 100)), 2);
                                }
                            }
                            // Consecutive nights with the same after-tax amount merge into one
                            // charge whose end moves forward. Nightly amounts 100, 100, 120 give a
                            // charge of 100 covering the first two nights and a new one of 120.
                            if (tariffa.Base.AmountAfterTax != prActual)
                            {
                                ad = new Model.RateTiger.Addebititampone();
                                ad.Inizio = tariffa.EffectiveDate;
                                ad.Quantita = tariffa.UnitMultiplier;
                                ad.Importo = tariffa.Base.AmountAfterTax;
                                ad.Fine = tariffa.ExplireDate;
                                addebiti.Add(ad);
                                prActual = tariffa.Base.AmountAfterTax;
                            }
                            else
                            {
                                ad.Fine = tariffa.ExplireDate;
                            }
                        }
                        foreach (Model.RateTiger.Addebititampone adeb in addebiti)
                        {

                            prenotazioniaddebiti addebito = new prenotazioniaddebiti
                            {
                                prenotazionidettaglio = predett,
                                articoli = arti,
                                reparti = reparto,
                                DataInizio = adeb.Inizio,
                                DataFine = (adeb.Fine != predett.DataPartenza) ? adeb.Fine.AddDays(-1) : (DateTime?)null,
                                Quantita = adeb.Quantita,
                                Valore = adeb.Importo,
                                Addebito = cliAgenzia?.htlTipoRapporto == 12975 ? "A" : "C",
                                Periodicita = arti.htlPeriodicita,
                                TipoAddebito = "C"
                            };
                        }
                    }
                }
                // pren.Id is read only after the save succeeds, and history is recorded with swok,
                // which is false when a room type could not be mapped.
                if (GestioneDB.Salvadati(db))
                {
                    retLog.AppendLine("Inserita prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione);
                    SalvaStorico(pren.Id, swok);
                }
            }
            return retLog.ToString();
        }

        /// <summary>
        /// Cancelling first marks the stored reservation "CA", so the duplicate check in the save
        /// accepts the new version.
        /// </summary>
        public string ModificaPrenotazioneRateTiger(Model.RateTiger.HotelReservation hres, int rESId)
        {
            deletepren(hres, rESId);
            return SalvaPrenotazioneRateTiger(hres, rESId);
        }

        /// <summary>
        /// The reservation is found through hres.PullId.RESId and state "CO". When nothing matches,
        /// the helper returns 0 and the Id lookup yields null, which gives the "not found" message.
        /// On success it only sets state "CA" and does not delete rows.
        /// </summary>
        private string deletepren(Model.RateTiger.HotelReservation hres, int rESId)
        {
            string retStr = string.Empty;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                int idpren = getRateTigerdnrId(hres.PullId.RESId, "CO");
                prenotazioni pren = db.prenotazioni.FirstOrDefault(x => x.Id == idpren);
                if (pren != null)
                {
                    pren.Stato = "CA";
                    if (GestioneDB.Salvadati(db))
                    {
                        retStr = "Cancellata prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione;
                        SalvaStorico(pren.Id, true);
                    }
                    else
                        retStr = "Errore durante la cancellazione della prenotazione progressivo " + pren.Progressivo.ToString() + " " + pren.Descrizione;
                }
                else
                {
                    retStr = "Impossibile cancellare la prenotazione nr. " + hres.PullId.RESId.ToString() + " perchè non trovata o già cancellata";
                }
            }
            return retStr;
        }

        /// <summary>
        /// Both outputs stay null when no reservation has this channel-manager id. The first match
        /// of any state is taken.
        /// </summary>
        public void getReservationData(int resid, out DateTime? datainizio, out DateTime? datafine)
        {
            int id = 0;
            datainizio = null;
            datafine = null;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string idchannelmanager = resid.ToString();
                prenotazioni p = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == idchannelmanager);
                if (p != null)
                    id = p.Id;
                prenotazioni pren = db.prenotazioni.FirstOrDefault(x => x.Id == id);
                if (pren != null)
                {
                    datafine = pren.DataFine;
                    datainizio = pren.DataInizio;
                }
            }
        }

        public void CancellaPrenotazioneRateTiger(Model.RateTiger.HotelReservation hres, int rESId)
        {
            deletepren(hres, rESId);
        }

        /// <summary>
        /// Returns 0 when no reservation has this channel-manager id in the given state.
        /// </summary>
        public int getRateTigerdnrId(int rPHId, string stato)
        {
            int id = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string idchannelmanager = rPHId.ToString();
                prenotazioni pren = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == idchannelmanager && x.Stato == stato);
                if (pren != null)
                    id = pren.Id;
            }
            return id;
        }

        /// <summary>
        /// Builds one entry per season date, per discount row with a minimum stay and per room type
        /// of that season, for hotel contract id, limited to dates starting on or before dataFine.
        /// </summary>
        internal ObservableCollection<Disponibilita> GetBookingRules(int id, DateTime dataInizio, DateTime dataFine)
        {
            ObservableCollection<Disponibilita> ret = new ObservableCollection<Disponibilita>();
            IQueryable<ctrhoteldate> criticita;
            List<DateTime> dates;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                criticita = db.ctrhoteldate
                    .Join(db.ctrhotelstagioni, date => date.IdCtrHotelStagioni, stagioni => stagioni.Id, (date, stagioni) => new { date, stagioni })
                    .Where(h => h.date.DataInizio <= dataFine && h.date.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == id)
                    .Select(h => h.date);
                // The query keeps only starts up to dataFine, so no listed date exceeds it, and
                // dataFine plus one day is always appended as the closing bound.
                dates = criticita.Select(x => x.DataInizio).Distinct().ToList();
                if (dates.FirstOrDefault(x => x > dataFine) == DateTime.MinValue)
                    dates.Add(dataFine.AddDays(1));

                foreach (var datecrit in criticita.ToList())
                {
                    foreach (var criticitaValMin in datecrit.ctrhotelstagioni.ctrhotelsconti)
                    {
                        foreach (var tipologie in datecrit.ctrhotelstagioni.ctrhoteltipologie)
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(criticitaValMin.MinimoNotti))
                            {
                                ret.Add(new Disponibilita
                                {
                                    CodiceTipologia = tipologie.tipologierisorse.Codice,
                                    Data = datecrit.DataInizio,
                                    DataFine = datecrit.DataInizio,
                                    MinimumStay = criticitaValMin.MinimoNotti
                                });
                            }
                        }
                    }
                }
                foreach (var item in ret)
                {
                    if (item.DataFine <= dataInizio)
                        item.DataFine = dataFine;
                }
                // Each entry finally ends one day before the next boundary after its start. With
                // starts on the 1st and 10th and dataFine the 20th, the bounds are 1, 10 and 21,
                // so the entries end on the 9th and the 20th.
                foreach (var item in ret)
                {
                    item.DataFine = dates.FirstOrDefault(x => x > item.Data).AddDays(-1);
                }
            }
            return ret;
        }

        /// <summary>
        /// Passes null as the fourth argument of the wider overload and returns its result
        /// unchanged.
        /// </summary>
        public string SalvaPrenotazioneSiteMinder(HotelReservationType reservation, int idstruttura, out int? idpms, ref bool swnuoveoperazioni)
        {
            return SalvaPrenotazioneSiteMinder(reservation, idstruttura, out idpms, null, ref swnuoveoperazioni);
        }
    }
}
