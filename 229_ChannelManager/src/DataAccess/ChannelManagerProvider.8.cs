/*
 * Turns booking, customer and agency data from the channel manager into the hotel database through
 * Libreria's EF Core context, and reads back the codes and ids needed to map between the two. Each
 * method opens its own short-lived LibreriaDBContext and disposes it before returning.
 * RegistraPrenotazione rebuilds a booking's object graph as entities, adds it and saves it in one
 * pass. GetClifor and the GetAnagrafica overloads find or create the agency and the guest. The
 * lookup methods read fixed-position substrings of "TCM" rows in tabellaparametri, and each method
 * assumes its own column layout for those codes.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using ChannelManager.Model;
using ChannelManager.SimpleBooking.ModelPrenotazioni;
using Libreria.DataContext;
using System.Windows.Controls;
using Libreria;
using System.Windows;
using Libreria.ViewModel;
using Libreria.Chiavi;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Copies the booking and its detail lines, room types, optional resources and charges onto
        /// new entities. It also copies the booking's accounts and, when a cancellation voucher is
        /// given, its deposits, then saves everything with a single Salvadati call. Returns that
        /// call's result and writes the new Id back into the caller's object.
        /// </summary>
        internal bool RegistraPrenotazione(Prenotazioni prenotazione)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                Libreria.Model.prenotazioni prenlibreria = new Libreria.Model.prenotazioni();
                // CopiaProprieta fills the entity from the model; the child collections are set
                // afterwards, so they are built here rather than copied.
                GestioneDB.CopiaProprieta(prenotazione, prenlibreria);
                prenlibreria.prenotazionidettaglio = new List<prenotazionidettaglio>();

                // ListaDettaglio, and inside it ListaTipologie and ListaAddebiti, must be
                // non-null, because foreach throws on a null list; only ListaRisorse is checked
                // for null.
                foreach (Prenotazionidettaglio prendettaglio in prenotazione.ListaDettaglio)
                {
                    prenotazionidettaglio preninlibreria = new prenotazionidettaglio();
                    GestioneDB.CopiaProprieta(prendettaglio, preninlibreria);
                    // The detail entity is linked to the parent before its children are filled;
                    // the lists are the same objects, so the order makes no difference to what
                    // gets saved.
                    prenlibreria.prenotazionidettaglio.Add(preninlibreria);
                    preninlibreria.prenotazionitipologie = new List<prenotazionitipologie>();
                    preninlibreria.prenotazioniaddebiti = new List<prenotazioniaddebiti>();

                    foreach (Prenotazionitipologie prendettagliotipologia in prendettaglio.ListaTipologie)
                    {
                        prenotazionitipologie tipoinlibreria = new prenotazionitipologie();
                        GestioneDB.CopiaProprieta(prendettagliotipologia, tipoinlibreria);
                        preninlibreria.prenotazionitipologie.Add(tipoinlibreria);
                    }

                    if (prendettaglio.ListaRisorse != null)
                        foreach (Prenotazionirisorse prendettagliorisorsa in prendettaglio.ListaRisorse)
                        {
                            prenotazionirisorse risinlibreria = new prenotazionirisorse();
                            GestioneDB.CopiaProprieta(prendettagliorisorsa, risinlibreria);
                            preninlibreria.prenotazionirisorse.Add(risinlibreria);
                        }

                    foreach (Prenotazioniaddebiti prenaddebitiaddebiti in prendettaglio.ListaAddebiti)
                    {
                        prenotazioniaddebiti addinlibreria = new prenotazioniaddebiti();
                        GestioneDB.CopiaProprieta(prenaddebitiaddebiti, addinlibreria);
                        preninlibreria.prenotazioniaddebiti.Add(addinlibreria);
                    }

                    // Adds this fixed discount line to every detail line, but only for one licence
                    // and one customer id.
                    if (InfoGlobali.LicenzaUso == "56" && prenotazione.IdClifor.GetValueOrDefault() == 139)
                    {
                        //Sconto AMADEUS
                        prenotazionisconti sconto = new prenotazionisconti();
                        sconto.IdScontiSupplementi = 17;
                        sconto.Valore = 20;
                        sconto.DataInizio = prenotazione.DataInizio;
                        preninlibreria.prenotazionisconti.Add(sconto);                        
                    }

                    //Conti
                    if (prenotazione.PrenotazioniConti != null)
                        foreach (PrenotazioniConti prenotazioniconto in prenotazione.PrenotazioniConti)
                        {
                            Libreria.Model.prenotazioniconti contoprenotazione = new Libreria.Model.prenotazioniconti();
                            contoprenotazione.Addebito = prenotazioniconto.Addebito;
                            contoprenotazione.prenotazionidettaglio = preninlibreria;
                            contoprenotazione.Conto = prenotazioniconto.Conto;                            
                            // Added straight to the context. The navigation to the detail entity
                            // lets EF Core insert the detail first and fill in the foreign key
                            // when it saves.
                            dbcontext.prenotazioniconti.Add(contoprenotazione);
                            
                            // Each account row gets exactly one department row, which points at it
                            // through its navigation property.
                            Libreria.Model.prenotazionicontireparti contoreparto = new Libreria.Model.prenotazionicontireparti();
                            contoreparto.prenotazioniconti = contoprenotazione;
                            contoreparto.IdReparto = prenotazioniconto.IdReparto;
                            dbcontext.prenotazionicontireparti.Add(contoreparto);
                        }
                }

                // Adding the root also tracks every child entity reachable from it, so all of them
                // are inserted by the single save below.
                dbcontext.prenotazioni.Add(prenlibreria);

                //Controllo Voucher didenza e spostamento acconti
                if (!String.IsNullOrEmpty(prenotazione.VoucherGuid))
                {
                    // Finds an earlier booking whose cancellation voucher matches this booking's
                    // VoucherGuid, and loads its deposits in the same query.
                    var data = from prenotazioni in dbcontext.prenotazioni
                               where prenotazioni.VoucherCancellazione == prenotazione.VoucherGuid
                               select new { prenotazioni, prenotazioni.cassaacconti };

                    var prenotazioneutilizzovoucher = data.FirstOrDefault();
                    if (prenotazioneutilizzovoucher != null)
                    {
                        // Records on the earlier booking the Progressivo the new entity holds at
                        // this point, before any save.
                        prenotazioneutilizzovoucher.prenotazioni.UtilizzoVoucherCancellazione = prenlibreria.Progressivo;

                        // Makes a copy of each old deposit for the new booking. The old deposits
                        // are not changed or removed.
                        foreach (cassaacconti accontovecchioclone in prenotazioneutilizzovoucher.cassaacconti)
                        {
                            cassaacconti accontonuovo = new cassaacconti();
                            GestioneDB.CopiaProprieta(accontovecchioclone, accontonuovo);
                            // Resetting the key to 0 makes EF Core treat the copy as a new row and
                            // insert it, instead of clashing with the original's Id.
                            accontonuovo.Id = 0;
                            accontonuovo.prenotazioni = prenlibreria;
                            dbcontext.Add(accontonuovo);
                        }
                    }
                }

                // The history is written only when the save succeeds. SalvaStorico runs after the
                // context has assigned the generated Id.
                bool ritorno = GestioneDB.Salvadati(dbcontext);
                if (ritorno)
                    SalvaStorico(prenlibreria.Id, true);
                
                //Prendo l'id della prenotazione per poterla poi aggiornare
                prenotazione.Id = prenlibreria.Id;
                return ritorno;
            }
        }

        //Se si utilizza il voucher di Cancellazione agganciare il nuovo Id
        internal void TrasferisciAcconti(int idprenotazioneprecedente, int idprenotazione)
        {
            // Moves every deposit from one booking to another. Each pass reassigns the first
            // matching row and saves it, so the loop ends once no row is left with the old booking
            // id. If there are no rows, nothing changes.
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                while (dbcontext.cassaacconti.FirstOrDefault(x => x.IdPrenotazione == idprenotazioneprecedente) != null)
                {
                    // The same filter as the while condition, run again to get the row that will
                    // be updated.
                    cassaacconti datiacquisiti = dbcontext.cassaacconti.First(x => x.IdPrenotazione == idprenotazioneprecedente);

                    datiacquisiti.IdPrenotazione = idprenotazione;
                    // Saving inside the loop is needed. Without it the next query would still find
                    // the same row in the database and the loop would never end.
                    dbcontext.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns the agency whose CodiceChannelManager matches nomeagenzia, ignoring case. If
        /// there is none, it first creates one and saves it. The result is a detached model copy
        /// made after the context has assigned the keys.
        /// </summary>
        internal Clifor GetClifor(string nomeagenzia, int? idcanale)
        {
            Clifor cliforchannel;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                Libreria.Model.clifor qclifor =
                    (from clifor in context.clifor
                     where clifor.CodiceChannelManager.ToUpper() == nomeagenzia.ToUpper()
                     select clifor).FirstOrDefault();

                // The new agency takes a number from the "CLIFOR" numbering, the default business
                // sector, the given channel and fixed customer and relationship types. Its code is
                // nomeagenzia, so the next call with the same name finds it.
                if (qclifor == null)
                {
                    qclifor = new Libreria.Model.clifor();
                    qclifor.anagrafica = new Libreria.Model.anagrafica() { TipoSoggetto = "10", RagionprineVane = nomeagenzia };
                    qclifor.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
                    // First throws if no sector is marked swPredefinito, so at least one default
                    // sector must exist.
                    qclifor.IdSettoreAttivita = context.settoriattivita.First(x => x.swPredefinito == true).Id;
                    qclifor.htlCanale = idcanale;
                    qclifor.htlTipoCliente = 12971;   //Aziende
                    qclifor.htlTipoRapporto = 12978;   //Acquirente
                    qclifor.CodiceChannelManager = nomeagenzia;
                    context.clifor.Add(qclifor);
                    context.SaveChanges();
                }

                cliforchannel = new Clifor();
                GestioneDB.CopiaProprieta(qclifor, cliforchannel);
            }
            return cliforchannel;
        }

        /// <summary>
        /// Finds or creates the guest record from a booking customer and returns its id. It returns
        /// null without touching the database when both telephone and email are empty. Only the
        /// first given name is used, and GivenName must hold at least one entry.
        /// </summary>
        internal int? GetAnagrafica(SimpleBooking.ModelPrenotazioni.CustomerType customer, String telefono, String email)
        {
            string cognome = customer.PersonName.Surname;
            string nome = customer.PersonName.GivenName[0];

            // For these two licences, surname and name are turned to upper case before the name
            // key is built, so lookups and new records both use the upper-case form.
            if (InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "23")
            {
                if (!String.IsNullOrEmpty(cognome))
                    cognome = cognome.ToUpper();
                if (!String.IsNullOrEmpty(nome))
                    nome = nome.ToUpper();
            }

            // The key has the form "SURNAME NAME" and is compared with RagionprineVane exactly.
            string nomeCliente = cognome + " " + nome;
            int? idAnagrafica = null;

            //Nel caso di telefono o email null vengono scritti manualmente dopo la creazione del cliente
            if (!String.IsNullOrEmpty(telefono) || !String.IsNullOrEmpty(email))
            {
                using (LibreriaDBContext context = new LibreriaDBContext())
                {
                    Libreria.Model.anagrafica anagrafica =
                        context.anagrafica.FirstOrDefault(x => x.RagionprineVane == nomeCliente && (String.IsNullOrEmpty(telefono) || telefono == x.NumeroTelefono1 || (String.IsNullOrEmpty(email) || email == x.IndirizzoEmail)));

                    if (anagrafica != null)
                    {
                        // On a match only the email is refreshed, overwriting the stored one. A
                        // longer address is cut short, and a null email clears the field.
                        anagrafica.IndirizzoEmail = email != null && email.Length > 100 ? email.Substring(0, 99) : email;
                        idAnagrafica = anagrafica.Id;
                        context.SaveChanges();
                    }
                    else
                    {
                        anagrafica = new anagrafica();
                        anagrafica.TipoSoggetto = "01";
                        // Surname, name, full name and telephone are cut short when they are
                        // longer than the limits checked here; shorter values are stored as they
                        // are.
                        anagrafica.Cognome = cognome.Length > 24 ? cognome.Substring(0, 23) : cognome;
                        anagrafica.Nome = nome.Length > 20 ? nome.Substring(0, 19) : nome;
                        anagrafica.RagionprineVane = nomeCliente.Length > 60 ? nomeCliente.Substring(0, 59) : nomeCliente;
                        anagrafica.NumeroTelefono1 = telefono != null && telefono.Length > 15 ? telefono.Substring(0, 14) : telefono;
                        anagrafica.IndirizzoEmail = email != null && email.Length > 100 ? email.Substring(0, 99) : email;
                        context.anagrafica.Add(anagrafica);
                        // Saving first makes the context fill in the generated Id that is
                        // returned.
                        context.SaveChanges();
                        idAnagrafica = anagrafica.Id;
                    }

                    // Dati Carta Credito
                    PaymentFormType paymentform = customer.PaymentForm.FirstOrDefault();

                    if (paymentform != null)
                    {
                        PaymentCardType paycard = paymentform.Item as PaymentCardType;

                        if (paycard != null)
                        {
                            // Card data is stored only when number and expiry are both non-empty.
                            // The expiry is read as two month digits followed by two year digits,
                            // and only the two-digit year is kept.
                            if (paycard.ExpireDate != null)
                                if (!String.IsNullOrEmpty(paycard.CardNumber) && !String.IsNullOrEmpty(paycard.ExpireDate))
                                {
                                    anagrafica.CCNumero = paycard.CardNumber;
                                    anagrafica.CCIntestatario = paycard.CardHolderName;
                                    try
                                    {
                                        // Any parse error, including an expiry shorter than four
                                        // characters, sets both month and year to 0 but keeps the
                                        // number and holder.
                                        anagrafica.CCScadenzaAnno = Int16.Parse(paycard.ExpireDate.Substring(2, 2));
                                        anagrafica.CCScadenzaMese = Byte.Parse(paycard.ExpireDate.Substring(0, 2));
                                    }
                                    catch (Exception)
                                    {
                                        //Se c'è un errore non scrive la scadenza
                                        anagrafica.CCScadenzaAnno = (short)0;
                                        anagrafica.CCScadenzaMese = (byte)0;
                                    }
                                }
                        }

                        // A second save, which stores the card fields or, when no card is present,
                        // writes nothing new.
                        context.SaveChanges();
                    }
                }
            }
            return idAnagrafica;
        }

        /// <summary>
        /// Does the same find-or-create as the customer overload but starts from plain strings. It
        /// never updates the email of a record it finds and stores no card data. It still returns
        /// null when both telephone and email are empty.
        /// </summary>
        internal int? GetAnagrafica(string cognome, string nome, String telefono, String email)
        {
            if (InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "23")
            {
                if (!String.IsNullOrEmpty(cognome))
                    cognome = cognome.ToUpper();
                if (!String.IsNullOrEmpty(nome))
                    nome = nome.ToUpper();
            }

            string nomeCliente = cognome + " " + nome;
            int? idAnagrafica = null;

            //Nel caso di telefono o email null vengono scritti manualmente dopo la creazione del cliente
            if (!String.IsNullOrEmpty(telefono) || !String.IsNullOrEmpty(email))
            {
                using (LibreriaDBContext context = new LibreriaDBContext())
                {
                    Libreria.Model.anagrafica anagrafica =
                        context.anagrafica.FirstOrDefault(x => x.RagionprineVane == nomeCliente && (String.IsNullOrEmpty(telefono) || telefono == x.NumeroTelefono1 || (String.IsNullOrEmpty(email) || email == x.IndirizzoEmail)));

                    if (anagrafica != null)
                    {
                        idAnagrafica = anagrafica.Id;
                    }
                    else
                    {
                        anagrafica = new anagrafica();
                        anagrafica.TipoSoggetto = "01";
                        // Uses the same truncation limits as the other overload, so both create
                        // records the same way.
                        anagrafica.Cognome = cognome.Length > 24 ? cognome.Substring(0, 23) : cognome;
                        anagrafica.Nome = nome.Length > 20 ? nome.Substring(0, 19) : nome;
                        anagrafica.RagionprineVane = nomeCliente.Length > 60 ? nomeCliente.Substring(0, 59) : nomeCliente;
                        anagrafica.NumeroTelefono1 = telefono != null && telefono.Length > 15 ? telefono.Substring(0, 14) : telefono;
                        anagrafica.IndirizzoEmail = email != null && email.Length > 100 ? email.Substring(0, 99) : email;
                        context.anagrafica.Add(anagrafica);
                        context.SaveChanges();
                        idAnagrafica = anagrafica.Id;
                    }
                }
            }
            return idAnagrafica;
        }

        /// <summary>
        /// Picks the season of the contract whose latest start date falls on or before the arrival
        /// date. It then returns the id of that season's tariff entry for the room type, or null if
        /// either step finds nothing.
        /// </summary>
        internal int? GetTipologiaContrattuale(int? idctrhotel, int idtipologia, DateTime dataarrivo)
        {
            int? id = null;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var qstagione = context.ctrhoteldate.Where(datestag => datestag.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idctrhotel && datestag.DataInizio <= dataarrivo)
                    .OrderByDescending(datestag => datestag.DataInizio)
                    .Select(datestag => new { datainizio = datestag.DataInizio, idstagione = datestag.IdCtrHotelStagioni });

                // Count and FirstOrDefault each send a query. The descending order means the first
                // row is the season that started most recently.
                if (qstagione != null && qstagione.Count() > 0)
                {
                    var data = qstagione.FirstOrDefault();

                    int idstagione = data.idstagione;
                    ctrhoteltipologie tipologia = context.ctrhoteltipologie
                        .FirstOrDefault(x => x.IdCtrHotelStagioni == idstagione && x.IdTipologieRisorse == idtipologia);

                    if (tipologia != null)
                        id = tipologia.Id;
                }
            }
            return id; ;
        }

        /// <summary>
        /// Maps a numeric channel room-type id to a room type from the given list. It zero-pads the
        /// id to ten digits, for example 42 becomes "0000000042", and matches the first ten
        /// characters of a "TCM" code; characters 10 to 19 hold the local room-type id.
        /// </summary>
        internal Tipologierisorse LeggiTipologiaParametri(ObservableCollection<Tipologierisorse> listatipologie, int idtip)
        {
            string sid = idtip.ToString("0000000000");
            Tipologierisorse tipologia = null;

            using (LibreriaDBContext libcontext = new LibreriaDBContext())
            {
                var data = from tabparam in libcontext.tabellaparametri
                           where tabparam.TipoTabella == "TCM" && tabparam.Codice.Substring(0, 10) == sid
                           select tabparam;

                tabellaparametri parametro = data.FirstOrDefault();

                if (parametro != null)
                {
                    int idtr = Convert.ToInt32(parametro.Codice.Substring(10, 10));
                    // The id is looked up in the caller's collection, not in the database, so the
                    // method returns null for room types missing from that list.
                    tipologia = listatipologie.FirstOrDefault(x => x.Id == idtr);
                }
            }
            return tipologia;
        }

        /// <summary>
        /// Reverse lookup for the layout in which characters 32 to 36 hold the local room-type id
        /// as five digits and the first 32 hold the channel code. Returns an empty string when
        /// nothing matches.
        /// </summary>
        internal String GetCodiceChannelBB(int idtip)
        {
            string codice = String.Empty;
            string sid = idtip.ToString("00000");

            using (LibreriaDBContext libcontext = new LibreriaDBContext())
            {
                var data = from tabparam in libcontext.tabellaparametri
                           where tabparam.TipoTabella == "TCM"
                           select tabparam;

                // All "TCM" rows are read and filtered in memory. Every code read here must be at
                // least 37 characters long, as Substring throws otherwise.
                foreach (tabellaparametri tab in data)
                {
                    if (tab.Codice.Substring(32, 5) == sid)
                    {
                        codice = tab.Codice.Substring(0, 32);
                        break;
                    }
                }
            }
            return codice;
        }

        /// <summary>
        /// Returns the price list's channel id as text, "0" when the price list has no channel id,
        /// and an empty string when no price list has that Id.
        /// </summary>
        internal String GetCodiceChannelBBListino(int? idlistino)
        {
            using (LibreriaDBContext libcontext = new LibreriaDBContext())
            {

                var data = from ctrhotel in libcontext.ctrhotel
                           where ctrhotel.Id == idlistino
                           select ctrhotel;

                ctrhotel listino = data.FirstOrDefault();

                if (listino == null)
                    return string.Empty;
                else
                    return listino.IdChannelManager.GetValueOrDefault().ToString();
            }
        }

        /// <summary>
        /// Uses the space-padded form of the key.
        /// </summary>
        internal Libreria.Model.tipologierisorse LeggiTipologiaParametri(String codtip)
        {
            return LeggiTipologiaParametri(codtip, null);
        }

        /// <summary>
        /// Builds the ten-character key from codtip: with true it is zero-padded on the left ("42"
        /// becomes "0000000042"), otherwise space-padded on the right ("DBL" becomes "DBL" plus
        /// seven spaces). Then it reads the room-type id from characters 10 to 19 and loads that
        /// room type from the database.
        /// </summary>
        internal Libreria.Model.tipologierisorse LeggiTipologiaParametri(String codtip, bool? swpadzero)
        {
            Libreria.Model.tipologierisorse tipologia = null;
            using (LibreriaDBContext libcontext = new LibreriaDBContext())
            {
                // Both null and false choose the space padding.
                if (swpadzero != true)
                    codtip = codtip.PadRight(10);
                else
                    codtip = codtip.PadLeft(10, '0');

                var data = from tabparam in libcontext.tabellaparametri
                           where tabparam.TipoTabella == "TCM" && tabparam.Codice.Substring(0, 10) == codtip
                           select tabparam;

                tabellaparametri parametro = data.FirstOrDefault();

                if (parametro != null)
                {
                    // Convert.ToInt32 throws when those ten characters are not a number, so a
                    // malformed row stops the lookup rather than returning null.
                    int idtr = Convert.ToInt32(parametro.Codice.Substring(10, 10));
                    tipologia = libcontext.tipologierisorse.FirstOrDefault(x => x.Id == idtr);
                }
            }
            return tipologia;
        }

        /// <summary>
        /// A variant in which the channel code takes length characters and the five characters
        /// after it hold the room-type id. The key is still space-padded to ten, so a row can only
        /// match when length equals the padded key's length.
        /// </summary>
        internal Libreria.Model.tipologierisorse LeggiTipologiaParametri(String codtip, int length)
        {
            Libreria.Model.tipologierisorse tipologia = null;
            using (LibreriaDBContext libcontext = new LibreriaDBContext())
            {
                codtip = codtip.PadRight(10);

                var data = from tabparam in libcontext.tabellaparametri
                           where tabparam.TipoTabella == "TCM" && tabparam.Codice.Substring(0, length) == codtip
                           select tabparam;

                tabellaparametri parametro = data.FirstOrDefault();

                if (parametro != null)
                {
                    int idtr = Convert.ToInt32(parametro.Codice.Substring(length, 5));
                    tipologia = libcontext.tipologierisorse.FirstOrDefault(x => x.Id == idtr);
                }
            }
            return tipologia;
        }

        /// <summary>
        /// Reverse lookup for the layout in which a 15-character channel code is followed by the
        /// five-digit room-type id. Returns the channel code without its padding, or null when no
        /// row matches.
        /// </summary>
        internal String GetCodiceChannel(int idtip)
        {
            string sid = idtip.ToString("00000");
            String codtipchannel = null;
            using (LibreriaDBContext libcontext = new LibreriaDBContext())
            {
                var data = from tabparam in libcontext.tabellaparametri
                           where tabparam.TipoTabella == "TCM" && tabparam.Codice.Substring(15, 5) == sid
                           select tabparam;

                tabellaparametri parametro = data.FirstOrDefault();

                if (parametro != null)
                {
                    codtipchannel = parametro.Codice.Substring(0, 15).Trim();
                }
            }
            return codtipchannel;
        }

        /// <summary>
        /// Returns a copy of the contract reference period of the price list whose dates include
        /// datainizio, counting both ends. Returns null when none does; if several overlap, the
        /// first one the database returns is used.
        /// </summary>
        internal Ctrhotelriferimenti CaricaRiferimento(int idlistino, DateTime datainizio)
        {
            Ctrhotelriferimenti riferimento = null;
            Libreria.Model.ctrhotelriferimenti qriferimento;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                qriferimento = context.ctrhotelriferimenti.FirstOrDefault(x => x.IdCtrHotel == idlistino && datainizio >= x.DataInizio && datainizio <= x.DataFine);
                if (qriferimento != null)
                {
                    riferimento = new Ctrhotelriferimenti();
                    GestioneDB.CopiaProprieta(qriferimento, riferimento);
                }
            }
            return riferimento;
        }
    }
}
