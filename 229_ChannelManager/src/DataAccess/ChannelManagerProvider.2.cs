/*
 * Updates a reservation received from BookingExpert. If the id returned by getBEdnrId is not found
 * locally, or the stored reservation has state "CA", the response is saved as a new reservation.
 * Otherwise every detail row of the reservation is deleted together with its dependent records,
 * and the data is written again under the same reservation id. One LibreriaDBContext serves the
 * lookup, the deletions and both saves. A history entry is recorded only when the final save
 * succeeds.
 */
using ChannelManager.Helpers;
using ChannelManager.Model.BookingExpert;
using Gestione.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Main;
using System.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Security.Cryptography;
using System.Data;
using Controlli;
using LibreriaWS;
using Microsoft.Win32.SafeHandles;
using System.Net.Http;
using LibreriaHotel;
using System.ServiceModel;
using Gestione.Forms;
using System.Windows.Forms;
using System.Windows.Threading;
using GestioneAnagrafica;
using System.Text.Json;
using ChannelManager.Model.Email;
namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {

        public bool ModificaPrenotazioneBookingExpert(HotelReservationResp hres, string rESId, ref bool swnuoveoperazioni)
        {
            using (var db = new LibreriaDBContext())
            {
                // The lookup uses the RESId inside hres.PullId with the "CO" code, not the rESId
                // parameter, which is only passed on to SalvaPrenotazioneBE.
                var idpren = getBEdnrId(hres.PullId.RESId, "CO");
                var prenotazione = db.prenotazioni.FirstOrDefault(x => x.Id == idpren);
                // This branch returns true without checking any save result, unlike the update
                // path, which returns the outcome of Salvadati.
                if (prenotazione == null || prenotazione.Stato == "CA")
                { //se non la trovo l'aggiungo, se è cancellata la ricevo come una nuova prenotazione
                    SalvaPrenotazioneBE(hres, rESId, ref swnuoveoperazioni);
                    return true;
                }
                else //se già esiste la apro e mantenendo lo stesso id mi rimpiazza tutti i dati
                {
                    // Reloads the reservation by bridator channel manager id and projects only the
                    // detail ids, so the loop below works from plain ids rather than a tracked
                    // collection it is deleting from.
                    var s = (from prenotazioni in db.prenotazioni
                             where prenotazioni.IdChannelManager == prenotazione.IdChannelManager
                             select new
                             {
                                 prenotazione = prenotazioni,
                                 idettagli = prenotazioni.prenotazionidettaglio.Select(x => x.Id),
                             }).FirstOrDefault();
                    var w = new ObservableCollection<prenotazionicomponenti>();
                    // ToList materialises the detail ids before the loop, so the queries and
                    // removals below run over a fixed list. For each detail id, dependent rows are
                    // queued for removal table by table, and the detail itself is removed last.
                    foreach (var item in s.idettagli.ToList())
                    {
                        var dettaglio = db.prenotazionidettaglio.First(x => x.Id == item);

                        db.RemoveRange(db.prenotazionitipologie.Where(x => x.IdPrenotazioniDettaglio == item));

                        var elprenotazionirisorse = from prenotazionirisorse in db.prenotazionirisorse
                                                    where prenotazionirisorse.IdPrenotazioniDettaglio == item
                                                    select prenotazionirisorse;
                        // Projects each resource together with the ids of its housekeeping rows,
                        // their detail ids and the quantity collections, so the nested loops below
                        // can walk three levels down.
                        var datihk = (from prenotazionirisorse in elprenotazionirisorse
                                      select new
                                      {
                                          prenotazionirisorse,
                                          datihk = prenotazionirisorse.housekeeping.Select(hk => new
                                          {
                                              id = hk.Id,
                                              dettaglio = hk.housekeepingdettaglio.Select(dettagli=>new
                                              {
                                                  Id = dettagli.Id,
                                                  housekeepingdettaglioquantita = dettagli.housekeepingdettaglioquantita,
                                              })
                                          })
                                      }).ToList();
                        // Within each resource the order is quantities, then housekeeping details,
                        // then housekeeping, then the resource itself, so inner rows are queued
                        // before the rows that own them. Each row is fetched again by id, so the
                        // entity removed is the one tracked by db.
                        foreach (var item2 in datihk)
                        {
                            foreach (var housekeeping in item2.datihk)
                            {
                                foreach (var housekeepingdettaglio in housekeeping.dettaglio)
                                {
                                    foreach (var dettaglioquantita in housekeepingdettaglio.housekeepingdettaglioquantita)
                                    {
                                        db.Remove(db.housekeepingdettaglioquantita.FirstOrDefault(x => x.Id == dettaglioquantita.Id));
                                    }
                                    db.Remove(db.housekeepingdettaglio.FirstOrDefault(x => x.Id == housekeepingdettaglio.Id));
                                }
                                db.Remove(db.housekeeping.FirstOrDefault(x => x.Id == housekeeping.id));
                            }
                            db.Remove(db.prenotazionirisorse.FirstOrDefault(x => x.Id == item2.prenotazionirisorse.Id));
                        }

                        db.RemoveRange(db.prenotazioniaddebiti.Where(x => x.IdPrenotazioniDettaglio == item));
                        db.RemoveRange(db.prenotazionisconti.Where(x => x.IdPrenotazioniDettaglio == item));
                        // Only the account ids are read, so that the department rows of each
                        // account can be removed before the accounts themselves.
                        var prenotazioniconti = (from prenotazioniconti in db.prenotazioniconti
                                                 where prenotazioniconti.IdPrenotazioneDettaglio == item
                                                 select new
                                                 {
                                                     id = prenotazioniconti.Id
                                                 }).ToList();
                        foreach (var item2 in prenotazioniconti)
                            db.prenotazionicontireparti.RemoveRange(db.prenotazionicontireparti.Where(x => x.IdPrenotazioniConti == item2.id));
                        db.prenotazioniconti.RemoveRange(db.prenotazioniconti.Where(x => x.IdPrenotazioneDettaglio == item));
                        // Components are loaded first so that their resource links can be removed
                        // by component id before the components are removed.
                        w = new ObservableCollection<prenotazionicomponenti>(db.prenotazionicomponenti.Where(x => x.IdPrenotazioniDettaglio == item));
                        foreach (var item2 in w)
                        {
                            db.prenotazionicomponentirisorse.RemoveRange(db.prenotazionicomponentirisorse.Where(x => x.IdPrenotazioniComponenti == item2.Id));

                        }
                        db.prenotazionicomponenti.RemoveRange(db.prenotazionicomponenti.Where(x => x.IdPrenotazioniDettaglio == item));

                        db.Remove(dettaglio);
                    }
                    // The first save commits all deletions before any new rows are added; its
                    // result is not checked.
                    db.Salvadati(); //aggiorno il db prima di inserire nuovi dati
                    // This overload receives the existing reservation id, so the rewritten data
                    // stays attached to the same reservation. swnuoveoperazioni is passed by
                    // reference, so the callee can change the caller's flag.
                    SalvaPrenotazioneBE(hres, rESId, s.prenotazione.Id, ref swnuoveoperazioni);
                    // esito holds the result of the second save, which covers the rows added by
                    // SalvaPrenotazioneBE, and it also becomes the method's return value.
                    var esito = db.Salvadati();
                    // The "MODIFICATA" history entry is written only when that save reports
                    // success.
                    if (esito)
                        SalvaStorico(s.prenotazione.Id, true, "MODIFICATA");

                    prenotazione.Id = s.prenotazione.Id;

                    return esito;
                }
            }
        }
    }
}
