/*
 * Provides the channel manager's data access for bookings and their event logs, and every query or
 * write runs in its own LibreriaDBContext. AggiornaControllo rewrites a booking's channel and
 * customer and can mark its charges. The SalvaStorico overloads all funnel into one method that
 * writes a storicoprenotazioni row under the user CHANNELMANAGER. GetEventi reads those rows back,
 * joined to their bookings, and turns each into a readable Evento. The GetEventiScheduler
 * overloads query logscheduler either by text, by time window, or by date ranges parsed out of the
 * log text.
 */
using Ambiente.Reservasion;
using ChannelManager.Model;
using Controlli;
using GestioneAnagrafica.BLL;
using GestioneAnagrafica.Model;
using JALROTOR.WS.WSHotelmate;
using JALROTOR.WS.WSTesnet;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneOrdini.Model;
using Libreria.GestioneProdotti.Model;
using Libreria.Model;
using Microsoft.EntityFrameworkCore.Internal;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Net.NetworkInformation;
using System.Xaml.Schema;
using static Libreria.BL.Prenotazioni;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Loads the booking by Id together with the charges of every detail row and copies
        /// IdCanale and IdClifor from the given model. When addebito is "A" it also sets Addebito
        /// to "A" on each of those charges. If no booking has that Id, nothing is written.
        /// </summary>
        internal void AggiornaControllo(Model.Prenotazioni prenotazione, string addebito)
        {
            using (var context = new LibreriaDBContext())
            {
                // The charges are materialised with ToList inside the projection so they come back
                // tracked by this context, which lets the later loop's changes be persisted by the
                // second save.
                var query = from prenotazioni in context.prenotazioni
                            where prenotazioni.Id == prenotazione.Id
                            select new
                            {
                                prenotazioni,
                                DatiDettaglio = from prenotazionidettaglio in prenotazioni.prenotazionidettaglio
                                                select new
                                                {
                                                    prenotazioniaddebiti = prenotazionidettaglio.prenotazioniaddebiti.ToList(),
                                                },
                            };

                var res = query.FirstOrDefault();
                if (res != null)
                {

                    res.prenotazioni.IdCanale = prenotazione.IdCanale;
                    res.prenotazioni.IdClifor = prenotazione.IdClifor;
                    // The channel and customer change is saved on bridator own, before any charge is
                    // touched.
                    context.SaveChanges();
                    // Any other value, including null, leaves the charges untouched, so the second
                    // save then has nothing new to write.
                    if (addebito=="A")
                    {
                        foreach (var det in res.DatiDettaglio)
                        {
                            foreach (var ad in det.prenotazioniaddebiti)
                            {
                                ad.Addebito = "A";
                            }
                        }

                    }
                    context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Convenience overloads: each fills the next missing argument with null until the
        /// five-argument version runs. This one takes the Id and IdChannelManager from the
        /// reservation entity.
        /// </summary>
        private void SalvaStorico(Libreria.Model.prenotazioni reservation, bool mapped, string annotazioni, DateTime? datamodifica)
        {
            SalvaStorico(reservation.Id, mapped, annotazioni, datamodifica,reservation.IdChannelManager);
        }
        private void SalvaStorico(int id, bool mapped)
        {
            SalvaStorico(id, mapped, null);
        }
        private void SalvaStorico(int id, bool mapped,string annotazioni)
        {
            SalvaStorico(id, mapped, annotazioni, null);
        }
        private void SalvaStorico(int id, bool mapped, string annotazioni, DateTime? datamodifica)
        {
            SalvaStorico(id, mapped, annotazioni, datamodifica, null);
        }
        /// <summary>
        /// Appends one history row per call and saves it at once in its own context. A null
        /// datamodifica stamps the current local time.
        /// </summary>
        private void SalvaStorico(int id, bool mapped, string annotazioni,DateTime? datamodifica,string idchannelmanager)
        {
            using (var context = new LibreriaDBContext())
            {
                storicoprenotazioni Testa = new storicoprenotazioni();
                Testa.IdPrentotazione = id;
                Testa.Utente = "CHANNELMANAGER";
                Testa.DataModifica = datamodifica.HasValue ? datamodifica.Value : DateTime.Now;

                if (!mapped)
                    Testa.Annotazioni = "UNMAPPED";
                Testa.Annotazioni = annotazioni;

                // An annotation of exactly "CANCELLAZIONEERMES" clears swChannel on the new row;
                // any other annotation leaves it at the entity's default.
                if (Testa.Annotazioni == "CANCELLAZIONEERMES")
                    Testa.swChannel = null;
                // The channel-manager id is set only when it is non-empty, so null and "" leave
                // the column at bridator default.
                if (!string.IsNullOrEmpty(idchannelmanager))
                    Testa.IdChannelManager = idchannelmanager;
                
                context.storicoprenotazioni.Add(Testa);

                GestioneDB.Salvadati(context);
            }

        }

        /// <summary>
        /// Lists channel-manager history rows whose modification date falls in the range, builds
        /// one Evento from each, and returns them sorted by Data ascending.
        /// </summary>
        public ObservableCollection<Model.Evento> GetEventi(DateTime dalladata, DateTime alladata)
        {
            ObservableCollection<Model.Evento> elenco = new ObservableCollection<Model.Evento>();
            // The filter compares only the date part of DataModifica with the bounds as passed, so
            // bounds at midnight include both end days. It drops bookings without an
            // IdChannelManager, rows written by other users, and bookings in state EA or LA.
            using (var context = new LibreriaDBContext())
            {

                //RISERVAZIONI CREATE O CANCELLATE
                var query = from storico in context.storicoprenotazioni
                            join prenotazioni in context.prenotazioni
                            on storico.IdPrentotazione equals prenotazioni.Id

                            where storico.DataModifica.Date <= alladata && storico.DataModifica.Date >= dalladata
                                  && prenotazioni.IdChannelManager != null && prenotazioni.IdChannelManager != string.Empty
                                  && storico.Utente == "CHANNELMANAGER"
                                  && prenotazioni.Stato != Costanti.Stato.EA && prenotazioni.Stato != Costanti.Stato.LA
                                  select new
                            {
                                // swacconti is true when the booking has at least one cassaacconti
                                // row; it only feeds the warning on cancelled bookings.
                                storico.Id,
                                Data = storico.DataModifica,
                                IdPrenotazione = prenotazioni.Id,
                                progressivo = prenotazioni.Progressivo,
                                stato = prenotazioni.Stato,
                                descrizione = prenotazioni.Descrizione,
                                annotazione = storico.Annotazioni,
                                swacconti = prenotazioni.cassaacconti.FirstOrDefault() != null ? true : false


                            };

                Evento evento;
                foreach (var x in query)
                {
                    evento = new Evento();
                    evento.Data = x.Data;
                    // The verb comes from the booking's current state, not from the history row,
                    // so every row of a cancelled booking reads "Cancellata" unless bridator annotation
                    // is "MODIFICATA".
                    evento.Descrizione = x.stato == Costanti.Stato.CA ? "Cancellata " : "Inserita ";
                    if (x.annotazione == "MODIFICATA")
                        evento.Descrizione = "Modificata ";
                    // Example: state CA, annotation null, descrizione "X", progressivo 5 gives
                    // "Cancellata prenotazione X progressivo nr. 5", and the deposits warning is
                    // then appended if swacconti is true.
                    evento.Descrizione += "prenotazione " + x.descrizione + " progressivo nr. " + x.progressivo;
                    if (x.stato== Costanti.Stato.CA && x.swacconti)
                        evento.Descrizione += " PRESENZA DI ACCONTI ASSOCIATI!!!";
                    if (x.annotazione == Costanti.Stato.UNMAPPED)
                        evento.Descrizione += " UNMAPPED ATTENZIONE ASSEGNARE MANUALMENTE LA TIPOLOGIA";
                    // A progressivo of 0 discards everything built above and shows the raw
                    // annotation instead, which may be null.
                    if (x.progressivo == 0)
                        evento.Descrizione = x.annotazione;
                    evento.Id = x.Id;
                    evento.IdPrenotazione = x.IdPrenotazione;
                    evento.Progressivo = x.progressivo;
                    
                    elenco.Add(evento);
                }
            }

            // Sorting happens in memory after the context is closed; OrderBy is stable, so rows
            // with equal Data keep their enumeration order.
            ObservableCollection<Evento> x2 = new ObservableCollection<Evento>(elenco.OrderBy(x => x.Data));
            return x2;
        }

        /// <summary>
        /// Returns every log entry whose Esito contains richiesta, newest first. The collection
        /// constructor enumerates the query while the context is still open, which is why the
        /// return sits inside the using block.
        /// </summary>
        public ObservableCollection<Model.LogScheduler> GetEventiScheduler(string richiesta)
        {
            using (var context = new LibreriaDBContext())
            {
                var query = (from logscheduler in context.logscheduler.Where(logscheduler => logscheduler.Esito.Contains(richiesta))
                                                            orderby logscheduler.DataOra descending
                             select new Model.LogScheduler()
                             {
                                 DataOra = logscheduler.DataOra,
                                 Esito = logscheduler.Esito
                             }

                  );

                return new ObservableCollection<Model.LogScheduler>(query);
            }
        }

        public ObservableCollection<Model.LogScheduler> GetEventiScheduler(DateTime dalladata, DateTime alladata, Model.TipoRichiestaEventi tipo)
        {

           
            // Elenco selects entries by DataOra within the inclusive window. Any other tipo
            // matches entries by month text, then by the availability ranges written inside Esito.
            if (tipo==TipoRichiestaEventi.Elenco)
            {
                using (var context = new LibreriaDBContext())
                {
                    var query = (from logscheduler in context.logscheduler.Where(logscheduler => logscheduler.DataOra >= dalladata && logscheduler.DataOra <= alladata)
                                                                orderby logscheduler.DataOra descending
                                 select new Model.LogScheduler()
                                 {
                                     DataOra = logscheduler.DataOra,
                                     Esito = logscheduler.Esito
                                 }

                        );

                    return new ObservableCollection<Model.LogScheduler>(query);
                }
            }
            else
            {
                using (var context = new LibreriaDBContext())
                {
                    var elenco = new ObservableCollection<Model.LogScheduler>();
                    // The filter text takes the month of dalladata and the year of alladata, so a
                    // dalladata in month 3 gives "03/" followed by alladata's four-digit year. A
                    // window spanning several months therefore matches only entries mentioning
                    // dalladata's month.
                    string risposta = dalladata.Month.ToString("00") + "/" + alladata.Year.ToString("0000");
                    var query = (from logscheduler in context.logscheduler.Where(logscheduler => logscheduler.Esito.Contains(risposta))
                                 orderby logscheduler.DataOra descending
                                 select new Model.LogScheduler()
                                 {
                                     DataOra = logscheduler.DataOra,
                                     Esito = logscheduler.Esito
                                 }
                                       );
                    foreach (var x in query)
                    {
                        // Each occurrence of the marker is handled in turn. An entry is added once
                        // per range that overlaps the window, so the same entry can appear more
                        // than once.
                        var idx = x.Esito.IndexOf("AGGIORNO DISPONIBILITÀ DAL");

                        while (idx != -1)
                        {
                            var ia = idx;

                            DateTime data1 = DateTime.Now;
                            DateTime data2 = DateTime.Now;
                            DateTime datampa1 = DateTime.Now;
                            DateTime datampa2 = DateTime.Now;
                            // The marker is 26 characters, so adding 27 skips it and one separator
                            // to reach a 10-character date. Adding 14 more skips that date and
                            // four further characters to reach the second one. DateTime.Parse uses
                            // the current culture and throws if the text is not a date, and
                            // Substring throws if Esito ends too early.
                            ia = ia + 27;
                        
                            data1 = DateTime.Parse(x.Esito.Substring(ia, 10));
                            ia = ia + 14;
                            data2 = DateTime.Parse(x.Esito.Substring(ia, 10));
                            // Both branches test the same overlap between the logged range
                            // data1..data2 and the requested window, only with the roles swapped.
                            // Example: logged days 5 to 12 against a requested 10 to 20: data1 is
                            // not after dalladata, so the test is 5 <= 20 and 12 >= 10, and the
                            // entry is added.
                            if (data1 <= dalladata)
                            {
                                datampa1 = dalladata;
                                datampa2 = alladata;
                            }
                            else
                            {
                                datampa1 = data1;
                                datampa2 = data2;

                                data1 = dalladata;
                                data2 = alladata;
                            }

                            if (data1 <= datampa2 && data2 >= datampa1)
                                elenco.Add(x);
                            // Searching from idx + 1 finds the next marker; the loop ends when
                            // IndexOf returns -1.
                            idx = x.Esito.IndexOf("AGGIORNO DISPONIBILITÀ DAL", idx + 1);
                        }
                    }
                    return elenco;
                }
            }
        }
    }

}
