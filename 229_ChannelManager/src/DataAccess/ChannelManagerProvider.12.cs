/*
 * Imports HotelBB reservations from the channel manager into the local booking archive and cancels
 * them again. SalvaPrenotazioneHotelBB skips reservations already stored as active ("CO"), builds
 * a guest anagrafica with optional card data, and resolves or creates the agency clifor. It then
 * adds the booking header, merges room lines into Room groups, and turns each group's nightly
 * prices into charge periods. Room types missing from the parameters are created through
 * creatipologiaHbb. CancellaPrenotazioneHotelBB turns an active booking into "CA". Both methods
 * set swnuoveoperazioni and call SalvaStorico only after a successful save, and they return log
 * text for the caller.
 */
using ChannelManager.Model;
using ChannelManager.Model.HotelBB;
using ChannelManager.Model.RateTiger;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Returns a log message rather than throwing on the duplicate case: either a one-line
        /// "already present" notice or the lines collected in mess (created agency, created types,
        /// inserted booking). reservation.id is kept as the voucher text, and reservation.id_xml is
        /// the key matched against IdChannelManager.
        /// </summary>
        public string SalvaPrenotazioneHotelBB(Reservation reservation, int idstruttura, ref bool swnuoveoperazioni)
        {
            string sb;
            int id = reservation.id;
            string strid = id.ToString();
            string resid = reservation.id_xml.ToString();
            StringBuilder mess = new StringBuilder();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // controllo se la prenotaione è già presente nell'archivio
                var pre = dbcontext.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato == "CO");

                // The early return happens before any anagrafica or clifor is built, so a repeated
                // import writes nothing and leaves swnuoveoperazioni unchanged.
                if (pre != null)
                {
                    sb = $"Prenotazione nr. {strid} non inserita perchè già presente in archivio{Environment.NewLine}";
                    return sb;
                }
            }

            // The guest record is always created, even with no Booker; in that case its fields,
            // including RagionprineVane, stay unset.
            anagrafica ana = new anagrafica();

            if (reservation.Booker != null)
            {
                // Each text is padded to a fixed width and then trimmed. The padding call's name
                // suggests it also caps the length, for example 20 characters for names and 35 for
                // address and city.
                ana.Nome = FunzioniStringhe.PadRight(reservation.Booker.Name, 20).Trim();
                ana.Cognome = FunzioniStringhe.PadRight(reservation.Booker.Surname, 20).Trim();
                ana.TipoSoggetto = "09";
                ana.RagionprineVane = ana.Cognome + " " + ana.Nome;
                ana.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.Booker.Address, 35).Trim();
                ana.LocalitaLegale = FunzioniStringhe.PadRight(reservation.Booker.City, 35).Trim();
                ana.IndirizzoEmail = reservation.Booker.Email;
                var card = reservation.Booker.CreditCard;
                if (card != null)
                {
                    ana.CCIntestatario = card.Name;
                    ana.CCNumero = card.Number;
                    ana.CCCvv = card.SecurityCode;

                    // Holds the two parts of the expiry. Slot 0 is parsed as the year and slot 1
                    // as the month.
                    string[] arrScadenza = new string[2];

                    if (!string.IsNullOrEmpty(card.Expiration))
                    {
                        // A dash is checked before a slash. "2025-12" gives year 2025 and month
                        // 12.
                        if (card.Expiration.Contains('-'))
                            arrScadenza = card.Expiration.Split('-');
                        else if (card.Expiration.Contains('/'))
                            arrScadenza = card.Expiration.Split('/');
                        else
                        {
                            // With no separator, the first two characters form slot 0 and the rest
                            // form slot 1, so "2512" gives "25" and "12". An expiry shorter than
                            // two characters makes Substring throw.
                            arrScadenza[0] = card.Expiration.Substring(0, 2);
                            arrScadenza[1] = card.Expiration.Substring(2);
                        }

                        // Parsing runs only when both parts are non-blank. Otherwise the card's
                        // year and month stay unset while holder, number and CVV are still kept.
                        if (!string.IsNullOrWhiteSpace(arrScadenza[0]) && !string.IsNullOrWhiteSpace(arrScadenza[1]))
                        {
                            ana.CCScadenzaAnno = short.Parse(arrScadenza[0]);
                            // A second part longer than two characters keeps only what follows its
                            // first two, so "2025" becomes "25" before the byte parse.
                            if (arrScadenza[1].Length > 2)
                                arrScadenza[1] = arrScadenza[1].Substring(2);
                            ana.CCScadenzaMese = byte.Parse(arrScadenza[1]);
                        }
                    }



                }
            }
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // The guest is added to the same context as the booking, so both are saved
                // together by the single Salvadati call at the end.
                dbcontext.Add(ana);
                
                //controllo che il cliente/fornitore sia presenta nell'archivio
                clifor cf = null;
                // An id_channel of 0 means no agency is linked, and cf stays null for the rest of
                // the method.
                if (reservation.id_channel != 0)
                {
                    cf = dbcontext.clifor.FirstOrDefault(x => x.IdChannelManager == reservation.id_channel);

                    if (cf == null)
                    {
                        // crea nuovo cliente/fornitore
                        var newana = new anagrafica();
                        newana.RagionprineVane = "Nuova Agenzia";
                        newana.TipoSoggetto = "10";
                        dbcontext.Add(newana);

                        cf = new clifor();
                        cf.anagrafica = newana;
                        cf.IdChannelManager = reservation.id_channel;
                        cf.htlTipoCliente = 12971;
                        // The new code is the highest existing Codice plus one, so 1500 gives
                        // 1501. First throws if the clifor table is empty.
                        cf.Codice = dbcontext.clifor.OrderByDescending(x => x.Codice).First().Codice + 1;
                        dbcontext.Add(cf);

                        mess.AppendLine($"Creata agenzia {newana.RagionprineVane}");
                    }
                }


                // salvataggio dati nelle tabelle
                prenotazioni pre = new prenotazioni();
                // The progressive number is assigned before saving, and the success message
                // reports it.
                pre.Progressivo = AssegnaProgressivo();
                pre.DataPrenotazione = reservation.LastChangeDate;
                // ToUpper on a null RagionprineVane throws, so this depends on the guest name
                // having been set.
                pre.Descrizione = ana.RagionprineVane.ToUpper();
                pre.IdChannelManager = resid; 
                pre.Voucher = strid;
                pre.Stato = "CO";
                pre.anagrafica = ana;
                // The booking spans from the earliest room check-in to the latest check-out. Min
                // and Max throw when Rooms is empty.
                pre.DataInizio = reservation.Rooms.Min(x => x.CheckIn);
                pre.DataFine = reservation.Rooms.Max(x => x.CheckOut);
                pre.IdStrutturaRicettiva = idstruttura;
                // The card data is copied from the guest onto the booking, so both carry the same
                // values.
                pre.CCIntestatario = ana.CCIntestatario;
                pre.CCCvv = ana.CCCvv;
                pre.CCNumero = ana.CCNumero;
                pre.CCScadenzaAnno = ana.CCScadenzaAnno;
                pre.CCScadenzaMese = ana.CCScadenzaMese;
                pre.clifor = cf;

                // Agency defaults are copied only when set. A commission of 0 is treated as
                // missing and leaves pre.Commissione untouched.
                if (cf != null)
                {
                    if (cf.htlCommissione != null && cf.htlCommissione != 0)
                        pre.Commissione = cf.htlCommissione;
                    if (cf.htlIdCtrHotel != null)
                        pre.IdCtrHotel = cf.htlIdCtrHotel;
                    if (cf.htlCanale != null)
                        pre.IdCanale = cf.htlCanale;
                    if (cf.htlMercato != null)
                        pre.IdMercato = cf.htlMercato;
                }

                // The general notes join the reservation note and each room note, one per line,
                // skipping blank ones.
                StringBuilder s = new StringBuilder();
                if (!string.IsNullOrWhiteSpace(reservation.Notes))
                    s.AppendLine(reservation.Notes);

                foreach(var room in reservation.Rooms)
                {
                    if (!string.IsNullOrWhiteSpace(room.Notes))
                        s.AppendLine(room.Notes);
                }

                pre.NoteGenerali = s.ToString();
                
                dbcontext.Add(pre);

                //salvataggio dettaglio
                string rid = string.Empty;
                // rid and pid are the id and rate values each item is compared with to decide
                // whether it starts a new Room.
                string pid = string.Empty;
                List<Room> rooms = new List<Room>();

                // Items are ordered by room id, rate, dates and price, so equal lines sit next to
                // each other before merging.
                foreach (var item in reservation.Rooms.OrderBy(x => x.id).ThenBy(y => y.rate_id).ThenBy(x => x.CheckIn).ThenBy(x => x.CheckOut).ThenBy(x => x.RoomPrice))
                {
                    Room rm = null;
                    // When id or rate differs from rid/pid, a new Room group starts. Otherwise the
                    // first group with the same id and rate is reused, unless its dates or price
                    // differ, in which case a new group is added.
                    if (rid != item.id || pid != item.rate_id)
                    {
                        // nuova tipologia/rate
                        rm = new Room();
                        rm.id = item.id;
                        rm.rate_id = item.rate_id;
                        rm.CheckIn = item.CheckIn;
                        rm.CheckOut = item.CheckOut;
                        rm.RoomPrice = item.RoomPrice;
                        rm.Prices = item.Prices;
                        rooms.Add(rm);
                    } else
                    {
                        rm = rooms.First(x => x.id == item.id && x.rate_id == item.rate_id);

                        if (rm.CheckIn != item.CheckIn || rm.CheckOut != item.CheckOut || rm.RoomPrice != item.RoomPrice)
                        {
                            rm = new Room();
                            rm.id = item.id;
                            rm.rate_id = item.rate_id;
                            rm.CheckIn = item.CheckIn;
                            rm.CheckOut = item.CheckOut;
                            rm.RoomPrice = item.RoomPrice;
                            rm.Prices = item.Prices;
                            rooms.Add(rm);

                        }
                    }

                    // Each item adds one to the group's quantity and adds its adults and children
                    // to the group totals.
                    rm.quantity++;

                    rm.AdultsNumber += item.AdultsNumber;
                    rm.ChildrenNumber += item.ChildrenNumber;
                    
                }

                // leggo dati generali dal DB
                var articolo = dbcontext.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                // Article and department are read once and shared by every charge row. Either may
                // be null if no row matches.
                var reparto = dbcontext.reparti.FirstOrDefault(x => x.TipoProduzione == (int)Libreria.Produzione.Hotel);

                // Each Room group becomes one detail row with one type link and its charge rows.
                foreach (var rm in rooms)
                {
                    prenotazionidettaglio prdett = new prenotazionidettaglio();
                    prdett.prenotazioni = pre;
                    prdett.DataArrivo = rm.CheckIn;
                    prdett.DataPartenza = rm.CheckOut;

                    prenotazionitipologie prtipo = new prenotazionitipologie();
                    // The type is looked up through the HotelBB code parameter table using the
                    // room id.
                    var tipologia = LeggiTipologiaParametri(rm.id, (int)GestioneParametri.TipoTabelaParamTipologie.CodiceHotelBB);
                    if (tipologia == null)
                    {
                        // A missing type is created and saved at once in its own context. Only its
                        // Id and Codice are used here.
                        tipologia = creatipologiaHbb(rm);
                        mess.AppendLine("Creata nuova tipologia");
                    }
                    else if (Libreria.InfoGlobali.LicenzaUso == "1030")
                    {
                        int? struttura = null;
                        // Under licence "1030", the first three characters of the type code are
                        // read as a number and remapped to a structure id, for example "002…"
                        // gives 4. Unlisted values such as 3 stay unchanged. This overrides the
                        // idstruttura passed in.
                        int parametro = Convert.ToInt32(tipologia.Codice.Substring(0, 3));
                        switch (parametro)
                        {
                            case 2:
                                struttura = 4;
                                break;
                            case 4:
                                struttura = 5;
                                break;
                            case 5:
                                struttura = 7;
                                break;
                            case 7:
                                struttura = 9;
                                break;
                            case 8:
                                struttura = 10;
                                break;
                            case 9:
                                struttura = 12;
                                break;
                            case 10:
                                struttura = 11;
                                break;
                            default:
                                struttura = parametro;
                                break;
                        }
                        pre.IdStrutturaRicettiva = struttura;
                    }
                    prdett.Descrizione = tipologia.Codice;
                    
                    prtipo.prenotazionidettaglio = prdett;
                    prtipo.IdTipologieRisorse = tipologia.Id;
                    // The quantity is the number of merged room lines. Guests are adults plus
                    // children summed across the group.
                    prtipo.Quantita = Convert.ToInt32(rm.quantity);
                    prtipo.NumeroOspiti = rm.AdultsNumber + rm.ChildrenNumber;


                    var ficha = dbcontext.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);

                    // aggiorno gli addebiti
                    List<Addebititampone> adds = new List<Addebititampone>();
                    // Consecutive days with the same price are merged into one period. Prices 80,
                    // 80, 90 on days 1–3 give day 1–2 at 80 and day 3 at 90.
                    decimal? importoprec = null;
                    Addebititampone rg = null;
                    foreach (var price in rm.Prices)
                    {

                        if (price.price != importoprec)
                        {
                            rg = new Addebititampone();
                            rg.Inizio = price.date;
                            rg.Quantita = 1;

                            // An agency commission flagged for the channel is taken off the
                            // nightly price. 100 with 10% gives 90.
                            if (cf != null && cf.htlCommissione != null && cf.swCommissioneChannel == true)
                            {
                                price.price = price.price - (price.price * cf.htlCommissione.Value / 100);
                            }
                            else if (reservation.id_channel == 61 && InfoGlobali.LicenzaUso == "877") // commissione del 5%
                                price.price = price.price - Libreria.FunzioniNumeriche.Arrotonda((price.price * (decimal)0.05), 2);
                            
                            // price.price has already been reduced here, so the stored amount and
                            // importoprec are both net of any commission.
                            rg.Importo = price.price;
                            rg.Fine = price.date;

                            adds.Add(rg);

                            importoprec = price.price;  // salvo l'importo per la sua comparazione con quelllo successivo
                            
                        } else
                        {
                            // la data finale del periodo incrementa di un giorno
                            rg.Fine = price.date;
                        }

                    }


                    // Each period becomes a charge row linked to the detail row. Credit-card-style
                    // defaults come from the shared article and department.
                    foreach(var add in adds)
                    {
                        prenotazioniaddebiti pradd = new prenotazioniaddebiti();

                        pradd.prenotazionidettaglio = prdett;

                        
                        pradd.articoli = articolo;
                        pradd.reparti = reparto;


                        pradd.DataInizio = add.Inizio;
                        // DataFine is left unset when the period ends on the last night. A
                        // departure on day 4 with the period ending on day 3 leaves it empty.
                        if (add.Fine != prdett.DataPartenza.AddDays(-1))
                            pradd.DataFine = add.Fine;
                        pradd.Quantita = (decimal)add.Quantita;
                        pradd.Valore = add.Importo;
                        // "A" is used when the agency's payment type is Agenzia. Otherwise,
                        // including when there is no agency, "C" is used.
                        pradd.Addebito = cf != null && cf.htlTipoRapporto == (int)GestioneParametri.TipoPagamentoClifor.Agenzia ? "A" : "C";
                        pradd.Periodicita = articolo.htlPeriodicita;
                        pradd.TipoAddebito = "C";
                    }

                }

                // Every added entity is saved in one call. Only on success is the caller flagged
                // and the history written with the generated Id.
                if (GestioneDB.Salvadati(dbcontext))
                {
                    swnuoveoperazioni = true;
                    mess.AppendLine($"Inserita prenotazione progressivo {pre.Progressivo} {pre.Descrizione}");
                    SalvaStorico(pre.Id, true);
                }


            }

            // If the save fails, the returned text holds only the agency and type creation lines,
            // if any.
            sb = mess.ToString(); 
            return sb;
        }

        /// <summary>
        /// Creates a room type and its "TCM" parameter row in two steps. The first save is needed
        /// so that tip.Id exists when the parameter code is built.
        /// </summary>
        private tipologierisorse creatipologiaHbb(Room rstay)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                tipologierisorse tip = new tipologierisorse();
                // The room id must be at least five characters long, or Substring throws.
                tip.Codice = rstay.id.Substring(0, 5);
                tip.Descrizione = "Nuova Tipologia";
                tip.Tipo = "C";
                dbcontext.Add(tip);
                Libreria.GestioneDB.Salvadati(dbcontext);


                tabellaparametri par = new tabellaparametri();
                par.TipoTabella = "TCM";
                // The parameter code is the full room id followed by the type Id padded to five
                // digits. Id "ABCDE" with Id 42 gives "ABCDE00042".
                par.Codice = rstay.id + tip.Id.ToString("00000");
                par.Valori = string.Empty;
                dbcontext.Add(par);
                Libreria.GestioneDB.Salvadati(dbcontext);

                return tip;
            }


        }

        /// <summary>
        /// Only a booking still in state "CO" can be cancelled. A missing booking, or one already
        /// cancelled, produces a message and no change.
        /// </summary>
        internal string CancellaPrenotazioneHotelBB(string idchannelmanager, ref bool swnuoveoperazioni)
        {
            string sb = string.Empty;

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // leggo la prenotazione
                var pre = dbcontext.prenotazioni.FirstOrDefault(x => x.IdChannelManager == idchannelmanager && x.Stato == "CO");
                if (pre != null)
                {
                    // The booking is marked "CA" rather than deleted, so it stays in the archive
                    // and blocks nothing at the duplicate check in SalvaPrenotazioneHotelBB.
                    pre.Stato = "CA";
                    if (Libreria.GestioneDB.Salvadati(dbcontext))
                    {
                        swnuoveoperazioni = true;
                        sb = $"Cancellata prenotazione progressivo {pre.Progressivo} {pre.Descrizione}{Environment.NewLine}";
                        SalvaStorico(pre.Id, true);
                    }
                    else
                        sb = $"Errore durante la cancellazione della prenotazione progressivo {pre.Progressivo} {pre.Descrizione}";


                }
                else
                    sb = $"Impossibile cancellare la prenotazione nr. {idchannelmanager} perchè non trovata o già cancellata{Environment.NewLine}";
            }
            // The returned text is a success, error or not-found message. swnuoveoperazioni is set
            // only on a successful save.
            return sb;
        }
    }
}
