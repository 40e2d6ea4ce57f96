/*
 * Applies a modified channel-manager booking to the database by rebuilding its details under the
 * existing header row. When no active booking with the same channel-manager id exists, it either
 * registers the booking as new or gives up if only cancelled or checked-out rows carry that id.
 * Otherwise it deletes every child row of each stored detail, deepest first, while keeping the
 * detail's components aside. It then overwrites the header, rebuilds details from the incoming
 * model and reattaches the kept components. A single save commits everything, and a history entry
 * is written only when that save succeeds.
 */
using ChannelManager.DataAccess.Backoffice;
using System.Collections.ObjectModel;
using ChannelManager.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Linq;
using ChannelManager.Restfull;
using System;
using System.Net.Http;
using ChannelManager.Windows;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;
using Libreria.DataContext;
using System.Windows.Threading;
using Newtonsoft.Json;
using LibreriaWS;
using System.ServiceModel;
using Test;
using System.Net.Http.Headers;
using System.Windows;
using ChannelManager.Tabelle;
using ChannelManager.Windows.HotelObrario;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Returns the save outcome, or the result of RegistraPrenotazione for an unknown booking;
        /// on return the incoming model's Id holds the stored header's Id.
        /// </summary>
        internal bool ModificaPrenotazioneSimpleBooking(ChannelManager.Model.Prenotazioni prenotazione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Active means a state other than "CA" or "CK"; the branch runs only when no such
                // row matches the channel-manager id.
                if (db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == prenotazione.IdChannelManager && x.Stato != "CA" && x.Stato != "CK") == null)
                {
                    // A row found here must be in state CA or CK, so the update is refused with
                    // false rather than reviving it.
                    var prenCA = db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == prenotazione.IdChannelManager);
                    if (prenCA == null)
                        return RegistraPrenotazione(prenotazione);
                    return false;
                }
                // Loads the header together with only the ids of its details, so that each detail
                // can be fetched and cleared one at a time below.
                var datiDB = db.prenotazioni.Where(prenotazioni => prenotazioni.IdChannelManager == prenotazione.IdChannelManager)
                    .Select(prenotazioni => new
                    {
                        prenotazione = prenotazioni,
                        idettagli = prenotazioni.prenotazionidettaglio.Select(x => x.Id)
                    }).FirstOrDefault();

                // Holds the components of the detail being removed so they can be moved to a new
                // detail instead of being lost.
                ObservableCollection<Libreria.Model.prenotazionicomponenti> ListaComponenti = new ObservableCollection<Libreria.Model.prenotazionicomponenti>();
                //Elimino tutti i figli (divisione diaria, appartamenti, accompagnatori, etc)
                //salvo prima le componenti
                foreach (var iddettagli in datiDB.idettagli.ToList())
                {
                    // First throws if the detail id no longer exists, which ends the whole update
                    // before anything is saved.
                    var dettaglio = db.prenotazionidettaglio.First(x => x.Id == iddettagli);
                    db.RemoveRange(db.prenotazionitipologie.Where(x => x.IdPrenotazioniDettaglio == iddettagli));
                    var pren_risorse = db.prenotazionirisorse.Where(prenotazionirisorse => prenotazionirisorse.IdPrenotazioniDettaglio == iddettagli);

                    // Projects each resource with its housekeeping records and their nested
                    // quantities, and ToList runs the query once so the loops below can delete
                    // through the context without re-querying the graph.
                    var datihk = pren_risorse.Select(prenotazionirisorse => new
                    {
                        prenotazionirisorse = prenotazionirisorse,
                        datihk = prenotazionirisorse.housekeeping.Select(hk => new
                        {
                            id = hk.Id,
                            dettaglio = hk.housekeepingdettaglio.Select(dettagli => new
                            {
                                dettagli.Id,
                                dettagli.housekeepingdettaglioquantita
                            })
                        })
                    }).ToList();

                    foreach (var item in datihk)
                    {
                        foreach (var housekeeping in item.datihk)
                        {
                            foreach (var housekeepingdettaglio in housekeeping.dettaglio)
                            {
                                foreach (var dettaglioquantita in housekeepingdettaglio.housekeepingdettaglioquantita)
                                {
                                    // Children are removed before parents, in the order quantity,
                                    // housekeeping detail, housekeeping, resource, so no row is
                                    // left pointing at a deleted parent.
                                    db.Remove(db.housekeepingdettaglioquantita.FirstOrDefault(x => x.Id == dettaglioquantita.Id));
                                }
                                db.Remove(db.housekeepingdettaglio.FirstOrDefault(x => x.Id == housekeepingdettaglio.Id));
                            }
                            db.Remove(db.housekeeping.FirstOrDefault(x => x.Id == housekeeping.id));
                        }
                        db.Remove(db.prenotazionirisorse.FirstOrDefault(x => x.Id == item.prenotazionirisorse.Id));
                    }

                    db.RemoveRange(db.prenotazioniaddebiti.Where(x => x.IdPrenotazioniDettaglio == iddettagli));
                    db.RemoveRange(db.prenotazionisconti.Where(x => x.IdPrenotazioniDettaglio == iddettagli));
                    // Only account ids are read, because the department rows of each account must
                    // be removed before the accounts themselves.
                    var idconti = db.prenotazioniconti.Where(prenotazioniconti => prenotazioniconti.IdPrenotazioneDettaglio == iddettagli).Select(prenotazioniconti => new { prenotazioniconti.Id }).ToList();
                    foreach (var item in idconti)
                    {
                        db.RemoveRange(db.prenotazionicontireparti.Where(x => x.IdPrenotazioniConti == item.Id));
                    }
                    db.RemoveRange(db.prenotazioniconti.Where(x => x.IdPrenotazioneDettaglio == iddettagli));
                    // The collection is replaced on every pass, so after the loop it holds only
                    // the components of the last detail processed.
                    ListaComponenti = new ObservableCollection<Libreria.Model.prenotazionicomponenti>(db.prenotazionicomponenti.Where(prenotazionicomponenti => prenotazionicomponenti.IdPrenotazioniDettaglio == dettaglio.Id));
                    //cancello il legame



                    foreach (var item in ListaComponenti)
                    {
                        // Zeroing the link keeps the component from being removed along with bridator
                        // detail; it gets a new parent below.
                        item.IdPrenotazioniDettaglio = 0;
                    }
                    // The detail goes last, after all rows referring to it have been marked for
                    // removal.
                    db.Remove(dettaglio);
                }


                // Header fields are overwritten in place so the booking keeps bridator own Id, which
                // callers and the history log use.
                datiDB.prenotazione.Voucher = prenotazione.Voucher;
                datiDB.prenotazione.IdChannelManager = prenotazione.IdChannelManager;
                datiDB.prenotazione.Stato = prenotazione.Stato;
                datiDB.prenotazione.IdCanale = prenotazione.IdCanale;
                datiDB.prenotazione.IdStrutturaRicettiva = prenotazione.IdStrutturaRicettiva;
                datiDB.prenotazione.DataInizio = prenotazione.DataInizio;
                datiDB.prenotazione.DataFine = prenotazione.DataFine;
                datiDB.prenotazione.DataPrenotazione = prenotazione.DataPrenotazione;
                // Empty or null notes from the channel keep the stored booking notes unchanged.
                if (!String.IsNullOrEmpty(prenotazione.NotePrenotazione))
                    datiDB.prenotazione.NotePrenotazione = prenotazione.NotePrenotazione;
                datiDB.prenotazione.Descrizione = prenotazione.Descrizione;
                datiDB.prenotazione.IdAnagrafica = prenotazione.IdAnagrafica;
                datiDB.prenotazione.IdCanale = prenotazione.IdCanale;
                datiDB.prenotazione.IdClifor = prenotazione.IdClifor;
                datiDB.prenotazione.IdCtrHotel = prenotazione.IdCtrHotel;


                string NoteGenerali = datiDB.prenotazione.NoteGenerali;
                // New general notes are placed first with the old text kept beneath a marker, e.g.
                // new "A" over old "B" gives "A", a newline, " PRECEDENTEMENTE ", a newline, then
                // "B", so each update adds one more layer.
                datiDB.prenotazione.NoteGenerali = prenotazione.NoteGenerali + Environment.NewLine + " PRECEDENTEMENTE " + Environment.NewLine + NoteGenerali;

                datiDB.prenotazione.CCNumero = prenotazione.CCNumero;
                datiDB.prenotazione.CCCvv = prenotazione.CCCvv;
                datiDB.prenotazione.CCIntestatario = prenotazione.CCIntestatario;
                datiDB.prenotazione.CCScadenzaAnno = prenotazione.CCScadenzaAnno;
                datiDB.prenotazione.CCScadenzaMese = prenotazione.CCScadenzaMese;

                // Each incoming detail becomes a new entity; adding it to the header's collection
                // lets Entity Framework fill its foreign key when saving.
                foreach (ChannelManager.Model.Prenotazionidettaglio dettaglio in prenotazione.ListaDettaglio)
                {
                    var dett = new Libreria.Model.prenotazionidettaglio();
                    GestioneDB.CopiaProprieta(dettaglio, dett);
                    datiDB.prenotazione.prenotazionidettaglio.Add(dett);

                    foreach (ChannelManager.Model.Prenotazionitipologie tipologie in dettaglio.ListaTipologie)
                    {
                        var pren_tipologie = new Libreria.Model.prenotazionitipologie();
                        GestioneDB.CopiaProprieta(tipologie, pren_tipologie);
                        dett.prenotazionitipologie.Add(pren_tipologie);
                    }

                    // Resources may be absent from the incoming detail, and in that case none are
                    // created.
                    if (dettaglio.ListaRisorse != null)
                    {
                        foreach (ChannelManager.Model.Prenotazionirisorse risorsa in dettaglio.ListaRisorse)
                        {
                            var pren_risorsa = new Libreria.Model.prenotazionirisorse();
                            GestioneDB.CopiaProprieta(risorsa, pren_risorsa);
                            dett.prenotazionirisorse.Add(pren_risorsa);
                        }
                    }

                    foreach (ChannelManager.Model.Prenotazioniaddebiti addebito in dettaglio.ListaAddebiti)
                    {
                        var pren_addebito = new Libreria.Model.prenotazioniaddebiti();
                        GestioneDB.CopiaProprieta(addebito, pren_addebito);
                        dett.prenotazioniaddebiti.Add(pren_addebito);
                    }

                    // Only for this license value and client id, each new detail gets a fixed
                    // discount row with IdScontiSupplementi 17 and Valore 20, starting on the
                    // booking's start date.
                    if (Libreria.InfoGlobali.LicenzaUso == "56" && prenotazione.IdClifor == 139)
                    {
                        var sconto = new Libreria.Model.prenotazionisconti();
                        sconto.IdScontiSupplementi = 17;
                        sconto.Valore = 20;
                        sconto.DataInizio = prenotazione.DataInizio;
                        dett.prenotazionisconti.Add(sconto);
                    }

                    // Setting the navigation property reattaches the kept components; with several
                    // incoming details they are reassigned on each pass and end up on the last
                    // one.
                    foreach (var componente in ListaComponenti)
                    {
                        componente.prenotazionidettaglio = dett;
                    }
                }

                // All removals, header changes and new rows are committed in this single call, so
                // nothing reaches the database before this point.
                bool esito = Libreria.GestioneDB.Salvadati(db);
                if (esito)
                    SalvaStorico(datiDB.prenotazione.Id, true, "MODIFICATA");
                // The Id is copied back to the caller's model whatever the save outcome.
                prenotazione.Id = datiDB.prenotazione.Id;
                return esito;
            }
        }
    }
}
