/*
 * Applies a SiteMinder reservation change to the local booking database. The reservation's first
 * unique id is mapped through getBEdnrId to a local booking. If no booking is found, or it is in
 * state "CA", the reservation goes to SalvaPrenotazioneSiteMinder as a new one. Otherwise each
 * detail row of the booking is removed with its dependent rows, the removals are saved, and
 * SalvaPrenotazioneSiteMinder runs again with the existing booking id to write the new content. A
 * "MODIFICATA" history entry is written only when the final save succeeds, and that save's result
 * is returned.
 */
using System.Collections.Generic;
using System.Linq;
using ChannelManager.SiteMinder.SiteMinderComponents;
using System.ServiceModel;
using Controlli;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using static ChannelManager.SiteMinder.Enums;
using System.Data.SqlClient;
using System.Collections.ObjectModel;
using System.Data;
using LibreriaWS.WSSiteMinder.PmsXchangeService;
using BookingType = LibreriaWS.WSSiteMinder.PmsXchangeService.BookingType;
using Libreria.Helpers;
using Main = Contabile.Main;
using System.Security.Cryptography.X509Certificates;
using System.Net.Security;
using ALBERGHI;
using PersoneLib;
using GestioneAnagrafica;
using System.Net.Http.Json;
using Libreria;
using static LibreriaWS.WSSiteMinder.PmsXchangeService.OTA_HotelResNotifRQReservationsReservation;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// idpms is set on both paths only through the SalvaPrenotazioneSiteMinder calls, and
        /// swnuoveoperazioni is passed straight through to them.
        /// </summary>
        public bool ModificaPrenotazioneSiteMinder(HotelReservationType hres, int idstruttura, out int? idpms, ref bool swnuoveoperazioni)
        {


            using (LibreriaDBContext CtxLibreriaDb = new LibreriaDBContext())
            {
                // Only the first UniqueID is read, and indexing throws if the list is empty.
                var BEdnrId = hres.UniqueID[0].ID;
                var idpren = getBEdnrId(BEdnrId, "CO");

                var prenotazione = CtxLibreriaDb.prenotazioni.FirstOrDefault(x => x.Id == idpren);
                if (prenotazione == null || prenotazione.Stato == "CA")
                {
                    // This path returns true without checking any outcome of the save.
                    SalvaPrenotazioneSiteMinder(hres, idstruttura, out idpms, ref swnuoveoperazioni);
                    return true;
                }

                // The row is reloaded by IdChannelManager, and bridator detail ids are projected so the
                // loop does not depend on a tracked navigation collection that shrinks as details
                // are removed.
                var pren = CtxLibreriaDb.prenotazioni
                    .Where(prenotazioni => prenotazioni.IdChannelManager == prenotazione.IdChannelManager)
                    .Select(prenotazioni => new
                    {
                        prenotazione = prenotazioni,
                        idettagli = prenotazioni.prenotazionidettaglio.Select(bx => bx.Id)
                    })
                    .FirstOrDefault();
                var dettagliall = new ObservableCollection<prenotazionicomponenti>();

                // ToList takes a fixed copy of the ids before the loop marks rows for removal.
                foreach (var idd in pren.idettagli.ToList())
                {
                    // First throws if the detail id no longer exists.
                    var dettaglio = CtxLibreriaDb.prenotazionidettaglio.First(x => x.Id == idd);
                    CtxLibreriaDb.RemoveRange(CtxLibreriaDb.prenotazionitipologie.Where(x => x.IdPrenotazioniDettaglio == idd));

                    var risorse = CtxLibreriaDb.prenotazionirisorse.Where(x => x.IdPrenotazioniDettaglio == idd);



                    // The resource → housekeeping → housekeeping detail → quantity tree is
                    // materialised with ToList, so the nested loops below read it from memory
                    // rather than re-querying while removals are pending.
                    var housekeepingandborse = risorse.Select(pr => new
                    {
                        prenotazionirisorse = pr,
                        datihk = pr.housekeeping.Select(hk => new
                        {
                            id = hk.Id,
                            dettaglio = hk.housekeepingdettaglio.Select(dettagli => new
                            {
                                Id = dettagli.Id,
                                housekeepingdettaglioquantita = dettagli.housekeepingdettaglioquantita
                            }),
                        })
                    })
                        .ToList();
                    // Rows are marked deepest first (quantities, then housekeeping details, then
                    // housekeeping, then the resource), each re-read from its own set by id before
                    // Remove.
                    foreach (var item in housekeepingandborse)
                    {
                        foreach (var housekeeping in item.datihk)
                        {
                            foreach (var housekeepingdettaglio in housekeeping.dettaglio)
                            {
                                foreach (var dettaglioquantita in housekeepingdettaglio.housekeepingdettaglioquantita)
                                {
                                    CtxLibreriaDb.Remove(CtxLibreriaDb.housekeepingdettaglioquantita.FirstOrDefault(x => x.Id == dettaglioquantita.Id));
                                }

                                CtxLibreriaDb.Remove(CtxLibreriaDb.housekeepingdettaglio
                                    .FirstOrDefault(x => x.Id == housekeepingdettaglio.Id));
                            }

                            CtxLibreriaDb.Remove(CtxLibreriaDb.housekeeping.FirstOrDefault(x => x.Id == housekeeping.id));
                        }

                        CtxLibreriaDb.Remove(CtxLibreriaDb.prenotazionirisorse.FirstOrDefault(x =>
                            x.Id == item.prenotazionirisorse.Id));
                    }

                    CtxLibreriaDb.RemoveRange(
                        CtxLibreriaDb.prenotazioniaddebiti.Where(x => x.IdPrenotazioniDettaglio == idd));
                    CtxLibreriaDb.RemoveRange(
                        CtxLibreriaDb.prenotazionisconti.Where(x => x.IdPrenotazioniDettaglio == idd));
                    // Account ids are collected first so that each account's department rows are
                    // removed before the accounts themselves.
                    var idprenconti = CtxLibreriaDb.prenotazioniconti.Where(x => x.IdPrenotazioneDettaglio == idd)
                        .Select(x => new
                        {
                            x.Id
                        })
                        .ToList();
                    foreach (var item in idprenconti)
                    {
                        CtxLibreriaDb.RemoveRange(
                            CtxLibreriaDb.prenotazionicontireparti.Where(x => x.IdPrenotazioniConti == item.Id));
                    }

                    CtxLibreriaDb.RemoveRange(
                        CtxLibreriaDb.prenotazioniconti.Where(x => x.IdPrenotazioneDettaglio == idd));

                    // Component rows are kept rather than deleted; only their link to the detail
                    // being removed is reset to 0.
                    dettagliall = new ObservableCollection<prenotazionicomponenti>(CtxLibreriaDb.prenotazionicomponenti.Where(x => x.IdPrenotazioniDettaglio == dettaglio.Id));
                    foreach (var prencomponenti in dettagliall)
                    {
                        prencomponenti.IdPrenotazioniDettaglio = 0;
                    }
                    CtxLibreriaDb.Remove(dettaglio);
                }


                // The first save commits all removals before the booking content is rebuilt.
                Libreria.GestioneDB.Salvadati(CtxLibreriaDb);
                // This overload also takes the existing booking id, so the rewrite is tied to the
                // booking found above and not to a new one.
                SalvaPrenotazioneSiteMinder(hres, idstruttura, out idpms, pren.prenotazione.Id, ref swnuoveoperazioni);


                // This second save's result decides whether the history entry is written, and it
                // is also the method's return value.
                var salviSta = Libreria.GestioneDB.Salvadati(CtxLibreriaDb);
                if (salviSta == true) SalvaStorico(pren.prenotazione.Id, true,
                    "MODIFICATA");
                prenotazione.Id = pren.prenotazione.Id;
                return salviSta;
            }


        }
    }
}
