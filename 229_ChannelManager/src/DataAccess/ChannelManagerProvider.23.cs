using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.Dynamic;
using System.Linq.Expressions;
using System.Xml.Linq;
using System.Xml.Serialization;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Returns true whenever the change is saved as a new booking, even though that save's own
        /// outcome is not checked here. On the update path it returns the result of the final save.
        /// </summary>
        public bool ModificaPrenotazioneVerticalBooking(LibreriaWS.welbeza.HotelReservationType hres, int idstruttura, out int? idpms, ref bool swnuoveoperazioni)
        {
            using (var ctx = new LibreriaDBContext())
            {
                //prendo l'id della prenotazione presente nel pms a partire da quello del channel manager
                string idPrenotazioneCM = hres.UniqueID[0].ID;
                // The channel manager id is mapped to the booking id with the "CO" code.
                int idpren = getBEdnrId(idPrenotazioneCM, "CO");
                var prenotazione = ctx.prenotazioni.FirstOrDefault(x => (x.Id == idpren));

                //verifico se la prenotazione esiste o se è stata cancellata nel pms.
                //se non esiste aggiungo la prenotazione come fosse una prenotazione nuova ('stato = CO')
                //se esiste e ha stato 'CA' e ha ricevuto la modifica, la riabilito e la modifico con gli eventuali nuovi dati, stato sarà 'CO'.
                if (prenotazione == null || prenotazione.Stato == "CA")
                {
                    // A missing booking or one in state "CA" is stored through the new-booking
                    // path; the comment above says it comes back with state "CO".
                    SalvaPrenotazioneVerticalBooking(hres, idstruttura, out idpms, ref swnuoveoperazioni);
                    return true;
                }
                else
                {
                    // Looks the booking up again by bridator channel manager id and takes the first
                    // match, together with only the ids of bridator details, so the loop below works on
                    // ids and not on loaded entities.
                    var prenotazioniCm = ctx.prenotazioni.Where(prenotazioni => prenotazioni.IdChannelManager == prenotazione.IdChannelManager).Select(x => new { prenotazione = x, idettagli = x.prenotazionidettaglio.Select(y => y.Id) }).FirstOrDefault();


                    ObservableCollection<prenotazionicomponenti>
                    listacomponenticopia = new ObservableCollection<prenotazionicomponenti>();

                    //rimuovo i dettagli e i collegamenti a componenti, tipologie, risorse e accessori delle prenotazioni

                    foreach (var iddettagli in prenotazioniCm.idettagli.ToList())
                    {

                        // First throws if the detail id from the projection is no longer in the
                        // table; the booking is then left half processed.
                        var dettaglio = ctx.prenotazionidettaglio.First(x => x.Id == iddettagli);

                        ctx.RemoveRange(ctx.prenotazionitipologie.Where(x => x.IdPrenotazioniDettaglio == iddettagli));

                        var lista_risorse = ctx.prenotazionirisorse.Where(prenotazionirisorse => prenotazionirisorse.IdPrenotazioniDettaglio == iddettagli).Select(x => new
                        {
                            prenotazionirisorse = x,
                            datihk = x.housekeeping.Select(hk => new
                            {
                                id = hk.Id,
                                dettaglio = hk.housekeepingdettaglio.Select(dettagli => new
                                {
                                    Id = dettagli.Id,
                                    housekeepingdettaglioquantita = dettagli.housekeepingdettaglioquantita
                                })
                            })
                        }).ToList();

                        foreach (var item in lista_risorse)
                        {
                            foreach (var housekeeping in item.datihk)
                            {
                                foreach (var housekeepingdettaglio in housekeeping.dettaglio)
                                {
                                    foreach (var dettaglioquantita in housekeepingdettaglio.housekeepingdettaglioquantita)
                                    {
                                        // Deepest level first: quantities, then housekeeping
                                        // details, then housekeeping, then the resource, so each
                                        // child goes before the row that owns it.
                                        ctx.Remove(ctx.housekeepingdettaglioquantita.FirstOrDefault(x => x.Id == dettaglioquantita.Id));
                                    }

                                    ctx.Remove(ctx.housekeepingdettaglio.FirstOrDefault(x => x.Id == housekeepingdettaglio.Id));
                                }

                                ctx.Remove(ctx.housekeeping.FirstOrDefault(x => x.Id == housekeeping.id));
                            }

                            ctx.Remove(ctx.prenotazionirisorse.FirstOrDefault(x => x.Id == item.prenotazionirisorse.Id));
                        }

                        //lista accessori
                        ctx.RemoveRange(ctx.prenotazioniaddebiti.Where(x => x.IdPrenotazioniDettaglio == iddettagli));

                        //lista sconti
                        ctx.RemoveRange(ctx.prenotazionisconti.Where(x => x.IdPrenotazioniDettaglio == iddettagli));

                        //lista conti
                        var c = ctx.prenotazioniconti.Where(prenotazioniconti => prenotazioniconti.IdPrenotazioneDettaglio == iddettagli).Select(x => new { item = x.Id }).ToList();

                        foreach (var item in c)
                        {
                            // Department rows of each account are removed before the accounts
                            // themselves.
                            ctx.RemoveRange(ctx.prenotazionicontireparti.Where(x => x.IdPrenotazioniConti == item.item));
                        }

                        ctx.RemoveRange(ctx.prenotazioniconti.Where(x => x.IdPrenotazioneDettaglio == iddettagli));

                        //lista componenti
                        listacomponenticopia = new ObservableCollection<prenotazionicomponenti>(ctx.prenotazionicomponenti.Where(p => p.IdPrenotazioniDettaglio == dettaglio.Id));

                        foreach (var item in listacomponenticopia)
                        {
                            item.IdPrenotazioniDettaglio = 0;
                        }

                        ctx.Remove(dettaglio);

                    }
                    // Pending removals are saved before the booking is written again, so new
                    // detail rows never coexist with the old ones in the same save.
                    GestioneDB.Salvadati(ctx);

                    //salvo la prenotazione ricevuta come modifica
                    SalvaPrenotazioneVerticalBooking(hres, idstruttura, out idpms, prenotazioniCm.prenotazione.Id, ref swnuoveoperazioni);


                    //salvo i dati
                    var returnvalue = GestioneDB.Salvadati(ctx);
                    // History is written only when the final save succeeds, so a failed update
                    // leaves no "MODIFICATA" entry.
                    if (returnvalue)
                        SalvaStorico(prenotazioniCm.prenotazione.Id, true, "MODIFICATA");

                    prenotazione.Id = prenotazioniCm.prenotazione.Id;


                    return returnvalue;

                }



            }
        }


    }
}
