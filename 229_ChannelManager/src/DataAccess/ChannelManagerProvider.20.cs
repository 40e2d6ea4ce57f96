/*
 * Applies a web-site booking change to a local Sysdat booking by tearing down its detail rows and
 * rebuilding them in place. The booking found from the web number is either missing or cancelled,
 * in which case it is simply saved as new, or live, in which case every detail row and its
 * dependants are deleted, the deletions are committed, and SalvaPrenotazioneSysdat rewrites the
 * booking under its existing id. One LibreriaDBContext is used for the lookup, the deletions and
 * the final save, and a history entry is written only when that final save succeeds.
 */
using System.Windows;
using System.Windows.Controls;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using Libreria;
using Libreria.Model;
using Libreria.Provider;
using Libreria.DataContext;
using System.Net.Http;
using System.Collections.ObjectModel;
using ChannelManager.Model.Sysdat;
using ChannelManager.Provider.API_Sysdat;
using System.Xml.Linq;
using System.Xml.Serialization;
using System.Runtime.Serialization.Json;
using System.Data;
using GestioneAnagrafica.DataAccess;
using System.Data.SqlClient;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider 
    {

        #region SYSDAT
        /// <summary>
        /// idpms is only ever assigned by the SalvaPrenotazioneSysdat call each branch makes, and
        /// swnuoveoperazioni is passed through to it by reference, so that call decides both.
        /// </summary>
        public bool ModificaPrenotazioneSysdat(BookingWebSite hres, int idstruttura, out int? idpms, ref bool swnuoveoperazioni)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var idpren = getBEdnrId(hres.Number, "CO");
                var prenotazione = dbContext.prenotazioni.Where(x => x.Id == idpren).FirstOrDefault();

                // A cancelled booking ("CA") is not edited; the incoming data is stored as a fresh
                // booking, exactly as when no booking exists.
                if (prenotazione == null ||  prenotazione.Stato== "CA")
                {
                    SalvaPrenotazioneSysdat(hres, idstruttura, out idpms, ref swnuoveoperazioni);                

                    // The new-booking branch reports true whatever SalvaPrenotazioneSysdat did,
                    // unlike the modify branch, which returns the save result.
                    return true;
                }
                else
                {
                    // Reloads the booking by bridator channel manager id together with only the ids of
                    // bridator detail rows, which drive the deletions below.
                    var prenotazioneidbook = dbContext.prenotazioni.Where(prenotazioni => prenotazioni.IdChannelManager == prenotazione.IdChannelManager).Select(prenotazioni => new
                    {
                        prenotazione = prenotazioni,
                        idettagli = prenotazioni.prenotazionidettaglio.Select(x => x.Id)
                    }).FirstOrDefault();

                    // Reassigned on every detail row, so after the loop it only holds the
                    // components of the last detail processed; earlier ones stay tracked by the
                    // context.
                    var idComponenti = new ObservableCollection<prenotazionicomponenti>();

                    foreach (var iddettagli in prenotazioneidbook.idettagli.ToList())
                    {
                        // The detail entity is loaded so it can be removed at the end of this
                        // iteration, after its dependants.
                        var dettaglio = dbContext.prenotazionidettaglio.First(x => x.Id ==iddettagli);

                        //cancellazione prenotazionitipologie
                        dbContext.RemoveRange(dbContext.prenotazionitipologie.Where(x => x.IdPrenotazioniDettaglio == iddettagli));

                        //cancellazione prenotazionirisorse
                        var risorse = dbContext.prenotazionirisorse.Where(x => x.IdPrenotazioniDettaglio == iddettagli).Select(prenotazionirisorse => new
                        {
                            prenotazionirisorse = prenotazionirisorse,
                            datihk = prenotazionirisorse.housekeeping.Select(hk => new
                            {
                                id = hk.Id,
                                dettaglio = hk.housekeepingdettaglio.Select(dettagli=> new 
                                {
                                    Id =dettagli.Id,
                                    housekeepingdettaglioquantita=dettagli.housekeepingdettaglioquantita
                                })
                            })
                        }).ToList();

                        // Housekeeping data is removed bottom-up, quantities, then housekeeping
                        // details, then housekeeping, then the resource, so no row is deleted
                        // while children still point at it.
                        foreach (var item in risorse)
                        {
                            foreach (var housekeeping in item.datihk)
                            {
                                foreach (var housekeepingdettaglio in housekeeping.dettaglio)
                                {
                                    foreach (var dettaglioquantita in housekeepingdettaglio.housekeepingdettaglioquantita)
                                    {
                                        dbContext.Remove(dbContext.housekeepingdettaglioquantita.FirstOrDefault(x => x.Id == dettaglioquantita.Id));
                                    }
                                    dbContext.Remove(dbContext.housekeepingdettaglio.FirstOrDefault(x =>  x.Id == housekeepingdettaglio.Id));
                                }
                                dbContext.Remove(dbContext.housekeeping.FirstOrDefault(x => x.Id == housekeeping.id));
                            }
                            dbContext.Remove(dbContext.prenotazionirisorse.FirstOrDefault(x => x.Id == item.prenotazionirisorse.Id));
                        }

                        //cancellazione prenotazioniaddebiti
                        dbContext.RemoveRange(dbContext.prenotazioniaddebiti.Where(x => x.IdPrenotazioniDettaglio == iddettagli));

                        //cancellazione prenotazionisconti
                        dbContext.RemoveRange(dbContext.prenotazionisconti.Where(x => x.IdPrenotazioniDettaglio == iddettagli));

                        // Only the ids of the accounts are read, because their department rows
                        // must be removed before the accounts themselves.
                        var childItems = dbContext.prenotazioniconti.Where(prenotazioniconti => prenotazioniconti.IdPrenotazioneDettaglio == iddettagli).
                            Select(prenotazioniconti => new
                            {
                                id = prenotazioniconti.Id
                            }).ToList();

                        foreach (var item in childItems)
                        {
                            dbContext.RemoveRange(dbContext.prenotazionicontireparti.Where(x => x.IdPrenotazioniConti== item.id));
                        }

                        //CANCELLAZIONE PRENOTAZIONICONTI
                        dbContext.RemoveRange(dbContext.prenotazioniconti.Where(x => x.IdPrenotazioneDettaglio == iddettagli));

                        // Components are not deleted but unlinked: setting IdPrenotazioniDettaglio
                        // to 0 keeps the guest records while freeing them from the detail row
                        // about to be removed.
                        idComponenti = new ObservableCollection<prenotazionicomponenti>(dbContext.prenotazionicomponenti.Where
                          (prenotazionicomponenti => prenotazionicomponenti.IdPrenotazioniDettaglio == dettaglio.Id)
                          .ToList());

                        foreach (var item in idComponenti)
                        {
                            //AGGIORNAMENTO COMPONENTI SENZA PRENOTAZIONI
                            item.IdPrenotazioniDettaglio = 0;
                        }

                        //CANCELLIAMO IL DETTAGLIO PRENOTAZIONE
                        dbContext.Remove(dettaglio);
                    }

                    // Commits all deletions and unlinks first, so the rewrite below starts from a
                    // booking with no detail rows.
                    Libreria.GestioneDB.Salvadati(dbContext);

                    // This overload receives the existing booking id, so the booking is rebuilt
                    // under the same id instead of getting a new one.
                    SalvaPrenotazioneSysdat(hres, idstruttura, out idpms, prenotazioneidbook.prenotazione.Id, ref swnuoveoperazioni);

                    // This second save commits whatever changes are still tracked after the
                    // rewrite, and bridator result is what the method returns.
                    var Salva= Libreria.GestioneDB.Salvadati(dbContext);

                    // History is recorded as "MODIFICATA" only after a successful save; on failure
                    // the caller still gets false but no history row is written.
                    if (Salva)
                        SalvaStorico(prenotazioneidbook.prenotazione.Id, true, "MODIFICATA");

                    // Sets the in-memory entity to the id of the booking found by channel manager
                    // id, after both saves have run.
                    prenotazione.Id = prenotazioneidbook.prenotazione.Id;

                    return Salva;
                }
            }
        }

        #endregion
    }
}
