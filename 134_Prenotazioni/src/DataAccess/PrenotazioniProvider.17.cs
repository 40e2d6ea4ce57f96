/*
 * Loads confirmed bookings (state "CO") for one accommodation structure, or for all of them,
 * inside a date window, and turns each into a Prenotazioni.Model.Prenotazioni with room and guest
 * totals. One LINQ projection against LibreriaDBContext gathers each booking with its names,
 * latest history entry, detail rows, typologies and assigned resources. The rows are then filtered
 * in memory by the selected channels, mapped, and sorted by the same date the window was applied
 * to. The database context is created and disposed inside the call, and the client record is
 * fetched through GestioneAnagraficaProvider.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaModelStampe;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using System;
using System.Linq;
using System.Windows;
using Prenotazioni.Model;
using System.Collections.ObjectModel;
using Planning.Model;
using GestioneAnagrafica.DataAccess;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        #region GetPrenotazioni

        /// <summary>
        /// tipodate chooses the date the window applies to: "A" uses the stay start date and "I"
        /// uses the booking date. Any other value makes both branches of the where clause false, so
        /// the result is empty. A null idstruttura means no filter on structure.
        /// </summary>
        internal ObservableCollection<Prenotazioni.Model.Prenotazioni> GetPrenotazioniEmail(int? idstruttura, DateTime? datainizio, DateTime? datafine, ObservableCollection<Tabelle> listacanaliselezionati, string tipodate)
        {
            ObservableCollection<Prenotazioni.Model.Prenotazioni> ListaPrenotazioni = new ObservableCollection<Prenotazioni.Model.Prenotazioni>();

            // The query is deferred and only runs in the foreach below, so every use of it has to
            // stay inside this using block, before the context is disposed.
            using (var context = new LibreriaDBContext())
            {
                // The timeout is 300 seconds, because the query loads nested detail, typology and
                // resource collections for every matching booking.
                context.Database.SetCommandTimeout(300);
                // The channel filter is not part of this query. It is applied per row after
                // loading, so bookings from channels that are not selected are still read from the
                // database.
                var prenotazioni = (from pren in context.prenotazioni
                                    where (idstruttura == null || pren.IdStrutturaRicettiva == idstruttura) &&
                                   (tipodate == "A" && pren.DataInizio >= datainizio && pren.DataInizio <= datafine || tipodate == "I" && pren.DataPrenotazione >= datainizio && pren.DataPrenotazione <= datafine) && pren.Stato == "CO"
                                    select new
                                    {
                                        // storicoultimo is the history entry with the latest
                                        // DataModifica, or null if the booking has no history. The
                                        // last-movement date, the cancellation date and
                                        // swGruppoEffettivo all depend on it.
                                        prenotazione = pren,
                                        RagionprineVaneClifor = pren.clifor.anagrafica.RagionprineVane,
                                        RagionprineVaneCliente = pren.anagrafica.RagionprineVane,
                                        DescrizioneMercato = pren.canali_IdMercato.Descrizione,
                                        DescrizioneCanale = pren.canali.Descrizione,
                                        storicoultimo = pren.storicoprenotazioni.OrderByDescending(o => o.DataModifica).FirstOrDefault(),
                                        dettagli = from det in pren.prenotazionidettaglio
                                                   select new
                                                   {
                                                       // Resources are kept only if their own DataInizio is
                                                       // null or equals the detail's arrival date, so a
                                                       // resource that starts later in the stay is not
                                                       // counted with the arrival resources.
                                                       dettaglio = det,
                                                       tipologie = from tip in det.prenotazionitipologie
                                                                   select new
                                                                   {
                                                                       tipologia = tip.tipologierisorse,
                                                                       quantita = tip.Quantita,
                                                                       numeroospiti = tip.NumeroOspiti,
                                                                   },
                                                       risorse = from ris in det.prenotazionirisorse
                                                                 where ris.risorse.tipologierisorse.Tipo == "C" && (ris.DataInizio == null || ris.DataInizio == det.DataArrivo)
                                                                 select new
                                                                 {
                                                                     // risorse holds the type "C" resources assigned to
                                                                     // the detail. They are the source of the room code,
                                                                     // TotaleOspitiC, TotaleCamereC and the resource part
                                                                     // of RoomNights.
                                                                     swNuovoArrivo = ris.swNuovoArrivo,
                                                                     risorsa = ris.risorse,
                                                                     numeroospiti = ris.NumeroOspiti
                                                                 },
                                                       altrerisorse = from ris in det.prenotazionirisorse
                                                                      where ris.risorse.tipologierisorse.Tipo == "R" && (ris.DataInizio == null || ris.DataInizio == det.DataArrivo)
                                                                      select new
                                                                      {
                                                                          // altrerisorse uses the same date rule for type "R"
                                                                          // resources.
                                                                          swNuovoArrivo = ris.swNuovoArrivo,
                                                                          risorsa = ris.risorse,
                                                                          numeroospiti = ris.NumeroOspiti
                                                                      },
                                                       risorseover = from ris in det.prenotazionirisorse
                                                                     where ris.risorse.tipologierisorse.Tipo == "C" && ris.risorse.tipologierisorse.swOverbooking == true && (ris.DataInizio == null || ris.DataInizio == det.DataArrivo)
                                                                     select new
                                                                     {
                                                                         // risorseover is the subset of type "C" resources
                                                                         // whose typology has swOverbooking set. They are
                                                                         // counted in TotaleCamereCOver.
                                                                         risorsa = ris.risorse,
                                                                         numeroospiti = ris.NumeroOspiti
                                                                     },
                                                   },
                                        swacconti = pren.cassaacconti.Count() != 0 ? true : false
                                    });
                // Enumerating the query here runs it against the database.
                foreach (var item in prenotazioni)
                {
                    // If no channel is selected, every booking passes. Otherwise the booking needs
                    // a non-null IdCanale, and the list entry with that Id must be selected.
                    if (listacanaliselezionati.Count(x => x.Selezionato) == 0 || (item.prenotazione.IdCanale != null && listacanaliselezionati.FirstOrDefault(chs => chs.Id == item.prenotazione.IdCanale).Selezionato))
                    {
                        // The suffix T marks totals taken from the requested typologies, and C
                        // marks totals taken from the assigned resources. Camera is the code of
                        // the first resource on the first detail, and Tipologia is the code of the
                        // first typology on it. DataCancellazione is set only when the latest
                        // history note contains "CANCELLATA" in any letter case. AnagraficaCliente
                        // makes one extra lookup per booking that has IdAnagrafica.
                        Prenotazioni.Model.Prenotazioni prenotazione = new Prenotazioni.Model.Prenotazioni()
                        {
                            Id = item.prenotazione.Id,
                            Progressivo = item.prenotazione.Progressivo,
                            Descrizione = item.prenotazione.Descrizione,
                            DataInizio = item.prenotazione.DataInizio,
                            DataFine = item.prenotazione.DataFine,
                            RagionprineVaneClifor = item.RagionprineVaneClifor,
                            IdClifor = item.prenotazione.IdClifor,
                            RagionprineVaneCliente = item.RagionprineVaneCliente,
                            AnagraficaCliente = item.prenotazione.IdAnagrafica != null ? GestioneAnagraficaProvider.GetAnagrafica((int)item.prenotazione.IdAnagrafica) : null,
                            IdAnagrafica = item.prenotazione.IdAnagrafica,
                            DescrizioneMercato = item.DescrizioneMercato,
                            IdMercato = item.prenotazione.IdMercato,
                            DescrizioneCanale = item.DescrizioneCanale,
                            IdCanale = item.prenotazione.IdCanale,
                            IdStrutturaRicettiva = item.prenotazione.IdStrutturaRicettiva,
                            DescrizioneStato = item.prenotazione.Stato,
                            Stato = item.prenotazione.Stato,
                            TotaleOspitiT = item.dettagli.Sum(x => x.tipologie.Sum(s => s.numeroospiti)),
                            TotaleOspitiC = item.dettagli.Sum(z => z.risorse.Sum(s => s.numeroospiti)),
                            TotaleCamereT = item.dettagli.Sum(x => x.tipologie.Sum(s => s.quantita)),
                            TotaleCamereC = item.dettagli.Sum(z => z.risorse.Count()),
                            TotaleCamereCOver = item.dettagli.Sum(z => z.risorseover.Count()),
                            Voucher = item.prenotazione.Voucher,
                            IdChannelManager = item.prenotazione.IdChannelManager,
                            PackageNumber = item.prenotazione.PackageNumber,
                            Camera = item.dettagli.Count() != 0 && item.dettagli.FirstOrDefault().risorse.Count() != 0 ? item.dettagli.FirstOrDefault().risorse.FirstOrDefault().risorsa.Codice : null,
                            DataScadenza = item.prenotazione.DataScadenza,
                            Tipologia = item.dettagli.Count() != 0 && item.dettagli.FirstOrDefault().tipologie.Count() != 0 ? item.dettagli.FirstOrDefault().tipologie.FirstOrDefault().tipologia.Codice : null,
                            TipoMotivoCancellazione = item.prenotazione.TipoMotivoCancellazione,
                            DataUltimaMovimentazione = item.storicoultimo != null ? (DateTime?)item.storicoultimo.DataModifica : null,
                            DataCancellazione = item.storicoultimo != null && !String.IsNullOrEmpty(item.storicoultimo.Annotazioni) && item.storicoultimo.Annotazioni.ToUpper().Contains("CANCELLATA") ? (DateTime?)item.storicoultimo.DataModifica : null,
                            swGruppoEffettivo = item.storicoultimo != null ? item.prenotazione.swGruppoEffettivo : null,
                            GiorniPreAutorizzazione = item.prenotazione.GiorniPreAutorizzazione,
                        };
                        // The query admits only state "CO", so every row is labelled as confirmed,
                        // replacing the raw state code copied above.
                        prenotazione.DescrizioneStato = "CONFERMATA";
                        // The typology code is kept only when no room is assigned and exactly one
                        // room was requested. For example, if TotaleCamereT is 2, or Camera is
                        // "101", Tipologia becomes empty.
                        if (!String.IsNullOrEmpty(prenotazione.Camera) || prenotazione.TotaleCamereT != 1)
                            prenotazione.Tipologia = String.Empty;
                        // RoomNights starts from the total quantity requested across all
                        // typologies.
                        prenotazione.RoomNights = FunzioniNumeriche.ToInt(item.dettagli.Sum(x => x.tipologie.Sum(s => s.quantita)));
                        // It then adds the guest counts of assigned resources not flagged as new
                        // arrivals. For example, with typology quantity 2 and resources holding 2
                        // and 3 guests, where the 3-guest one has swNuovoArrivo true, the result
                        // is 2 + 2 = 4.
                        prenotazione.RoomNights += FunzioniNumeriche.ToInt(item.dettagli.Sum(x => x.risorse.Where(z => z.swNuovoArrivo != true).Sum(s => s.numeroospiti)));
                        // swAcconti is true when the booking has at least one deposit row in
                        // cassaacconti.
                        prenotazione.swAcconti = item.swacconti;
                        // This is copied here, outside the initializer, so the booking list
                        // carries the time the confirmation was sent.
                        prenotazione.DataOraInvioConferma = item.prenotazione.DataOraInvioConferma;
                        ListaPrenotazioni.Add(prenotazione);
                    }
                }
            }
            // Sorting follows the date type: newest booking date first for "I", otherwise newest
            // stay start first. Progressivo ascending breaks ties. A new collection replaces the
            // one built above.
            if (tipodate == "I")
                ListaPrenotazioni = new ObservableCollection<Prenotazioni.Model.Prenotazioni>(ListaPrenotazioni.OrderByDescending(o => o.DataPrenotazione).ThenBy(o => o.Progressivo));
            else
                ListaPrenotazioni = new ObservableCollection<Prenotazioni.Model.Prenotazioni>(ListaPrenotazioni.OrderByDescending(o => o.DataInizio).ThenBy(o => o.Progressivo));
            // If nothing matches, an empty collection is returned rather than null.
            return ListaPrenotazioni;
        }

        #endregion
    }
}
