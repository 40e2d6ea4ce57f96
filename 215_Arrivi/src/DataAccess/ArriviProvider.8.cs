/*
 * Records guest check-in for booked rooms. It loads the booking detail, marks each companion being
 * checked in as present with the current user and time, and links companions that have no room yet
 * to the room (and up to two follow-on rooms when the stay changes room). It then reapplies the
 * booking's charges date by date, and saves everything in one call on a single context.
 * EntrataCamere handles every selected room of a booking after a lock check, while EntrataOspiti
 * handles the selected companions of one room. Both may offer to give the booking's referent to a
 * companion without a registry record before delegating to EffettuaEntrataOspiti.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using Arrivi.Model;
using Libreria.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using System.Windows;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        /// <summary>
        /// Queries annotazioni by exact Modulo and Tipo, copies only Id and Descrizione into model
        /// objects, and returns them sorted by Descrizione; with no match the result is an empty
        /// collection.
        /// </summary>
        internal ObservableCollection<Annotazioni> GetAnnotazioni(int modulo, string tipo)
        {
            ObservableCollection<Annotazioni> ld = new ObservableCollection<Annotazioni>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                foreach (annotazioni item in DNROC.annotazioni.Where(x=>x.Modulo==modulo && x.Tipo==tipo))
                {
                    Annotazioni o = new Annotazioni();
                    o.Id = item.Id;
                    o.Descrizione = item.Descrizione;
                    ld.Add(o);
                }
            }

            // Sorting runs in memory after the context is disposed, and a new collection is built
            // from the sorted sequence instead of returning ld.
            return new ObservableCollection<Annotazioni>(ld.OrderBy(o => o.Descrizione));
        }
        /// <summary>
        /// This getter and the three below return the provider's field instance itself, not a copy,
        /// so callers that modify the collection change the shared list.
        /// </summary>
        internal ObservableCollection<Tipologierisorse> GetTipologie()
        {
            return listatipologie;
        }
        internal ObservableCollection<Risorse> GetCamere()
        {
            return listacamere;
        }
        internal ObservableCollection<Reparti> GetReparti()
        {
            return listareparti;
        }
        internal ObservableCollection<Servizi> GetServizi()
        {
            return listaservizi;
        }
        internal bool EntrataCamere(ObservableCollection<Prenotazionirisorse> listacamerearrivo)
        {
            // Assumes at least one selected row; the booking id of the first selected room is the
            // only one checked for a lock, so all selected rooms are treated as belonging to that
            // booking.
            int idprenotazioni = listacamerearrivo.Where(z => z.swSelezionato == true).FirstOrDefault().IdPrenotazione;
            //LOCK
            StatoLock sl = Lock.IsLocked("Prenotazioni", idprenotazioni);
            // Both lock states abort before anything is read or written, returning false after
            // telling the user why.
            if (sl == StatoLock.Locked || sl== StatoLock.AppLocked)
            {
                if (sl == StatoLock.AppLocked)
                    MessageBox.Show("Attenzione bisogna chiudere prima la prenotazione interessata.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);                    
                else
                    MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return false;
            }
            #region Controllo se anagrafica referente va assegnata al primo componente
            // Companions of all selected rooms are gathered into one flat list, so the referent
            // check looks across every room being checked in, not just the current one.
            ObservableCollection<Prenotazionicomponenti> ospi = new ObservableCollection<Prenotazionicomponenti>();
            // Once true, later rooms skip the referent check. It becomes true when the booking has
            // no referent, when no prompt is needed, or when the user answers No.
            bool swATT = false;
            foreach (Prenotazionirisorse prenrisorsa in listacamerearrivo.Where(x => x.swSelezionato == true))
            {
                ospi = new ObservableCollection<Prenotazionicomponenti>(ospi.Concat(prenrisorsa.ListaComponenti));
            }
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                foreach (Prenotazionirisorse pr in listacamerearrivo.Where(x => x.swSelezionato == true))
                {
                    // First throws if the detail row is missing. The includes bring in the
                    // charges, companions, rooms and their links that the check-in step reads and
                    // changes.
                    prenotazionidettaglio itemd = DNROC.prenotazionidettaglio
                                                       .Include("prenotazioni")
                                                       .Include("prenotazioni.anagrafica")
                                                       .Include("prenotazioniaddebiti")
                                                       .Include("prenotazioniaddebiti.articoli")
                                                       .Include("prenotazioniaddebiti.addebiti")
                                                       .Include("prenotazionicomponenti")
                                                       .Include("prenotazionirisorse")
                                                       .Include("prenotazionisconti")
                                                       .Include("prenotazionisconti.scontisupplementi")
                                                       .Include("prenotazionirisorse.prenotazionicomponentirisorse")
                                                       .Include("prenotazionirisorse.prenotazionicomponentirisorse.prenotazionicomponenti")
                                                       .Include("prenotazionicomponenti.prenotazionicomponentirisorse")
                                                       .First(x => x.Id == pr.IdPrenotazioniDettaglio);
                    if (itemd.prenotazioni.anagrafica == null)
                    {
                        swATT = true;
                    }
                    else
                    {
                        if (swATT == false)
                        {
                            // If the referent is already checked in as a companion of any booking,
                            // nothing is offered and swATT stays false, so the check repeats for
                            // the next room.
                            if (ControlloOspitePresente(itemd.prenotazioni.IdAnagrafica.Value) == false)
                            {
                                // No prompt is shown when the referent is already among the
                                // gathered companions or when every companion already has a
                                // registry record.
                                if (ospi.FirstOrDefault(x => x.IdAnagrafica == itemd.prenotazioni.IdAnagrafica) != null
                                    || ospi.FirstOrDefault(x => x.IdAnagrafica == null) == null)
                                    swATT = true;
                                else
                                {
                                    if (MessageBox.Show("Vuoi attribuire il referente al primo componente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                    {
                                        // The first companion lacking a record, in gathered order,
                                        // receives the referent id on the in-memory object.
                                        // EffettuaEntrataOspiti later copies pc.IdAnagrafica into
                                        // the database row.
                                        Prenotazionicomponenti osp = ospi.FirstOrDefault(x => x.IdAnagrafica == null);
                                        if (osp != null)
                                            osp.IdAnagrafica = itemd.prenotazioni.IdAnagrafica;
                                    }
                                    else
                                    {
                                        swATT = true;
                                    }
                                }
                            }
                        }

                    }
                    // false means every companion of the room is checked in, not only the selected
                    // ones.
                    EffettuaEntrataOspiti(DNROC, itemd, pr, false);


                }

                // All rooms are saved in one call, and bridator result is what the caller gets.
                return Libreria.GestioneDB.Salvadati(DNROC);

            }
            #endregion
        }

        /// <summary>
        /// Opens its own context and returns true when any companion row with this registry id has
        /// swPresente set to true. Unsaved changes pending in a caller's context are not seen.
        /// </summary>
        internal bool ControlloOspitePresente(int idanagrafica)
        {
            bool sw = false;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                if (DNROC.prenotazionicomponenti.FirstOrDefault(x => x.IdAnagrafica == idanagrafica && x.swPresente == true) != null)
                    sw = true;
            }
            return sw;
        }

        /// <summary>
        /// Checks in only the selected companions of a single room. No lock check is made here,
        /// unlike EntrataCamere.
        /// </summary>
        internal bool EntrataOspiti(Prenotazionirisorse cameracorrente)
        {
           
            ObservableCollection<Prenotazionicomponenti> ospi = new ObservableCollection<Prenotazionicomponenti>();
            bool swATT = false;
            // Only selected companions are candidates for the referent, so an unselected companion
            // without a record is never offered it.
            ospi = new ObservableCollection<Prenotazionicomponenti>(cameracorrente.ListaComponenti.Where(x => x.swSelezionato == true));
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

             
                    // clifor is included here because EffettuaEntrataOspiti reads it to decide
                    // discount rounding.
                    prenotazionidettaglio itemd = DNROC.prenotazionidettaglio
                                                       .Include("prenotazioni")
                                                       .Include("prenotazioni.anagrafica")
                                                       .Include("prenotazioni.clifor")
                                                       .First(x => x.Id == cameracorrente.IdPrenotazioniDettaglio);
                    if (itemd.prenotazioni.anagrafica == null)
                    {
                        swATT = true;
                    }
                    else
                    {
                        if (swATT == false)
                        {
                            if (ControlloOspitePresente(itemd.prenotazioni.IdAnagrafica.Value) == false)
                            {
                                if (ospi.FirstOrDefault(x => x.IdAnagrafica == itemd.prenotazioni.IdAnagrafica) != null
                                    || ospi.FirstOrDefault(x => x.IdAnagrafica == null) == null)
                                    swATT = true;
                                else
                                {
                                    if (MessageBox.Show("Vuoi attribuire il referente al primo componente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                    {
                                        Prenotazionicomponenti osp = ospi.FirstOrDefault(x => x.IdAnagrafica == null);
                                        if (osp != null)
                                            osp.IdAnagrafica = itemd.prenotazioni.IdAnagrafica;
                                    }
                                }
                            }
                        }

                    }
                    EffettuaEntrataOspiti(DNROC, itemd, cameracorrente, true);

                    // The detail, companion and charge changes tracked on DNROC are saved
                    // together, and that result is returned.
                    return Libreria.GestioneDB.Salvadati(DNROC);

               
            }
        }


        /// <summary>
        /// Changes are only tracked on the caller's context; nothing is saved here. For each
        /// companion it updates or creates the row, links it to rooms, marks check-in and then
        /// reapplies every charge of the booking detail.
        /// </summary>
        private void EffettuaEntrataOspiti(LibreriaDBContext DNROC, 
                                          prenotazionidettaglio itemd,
                                          Prenotazionirisorse cameracorrente,
                                          bool swcomponentiselezionati)
        {
            bool swarrotondasconto = false;
            // The rounding flag comes from the booking's customer and is true only when a customer
            // exists and its flag is true.
            if (itemd.prenotazioni.clifor != null && itemd.prenotazioni.clifor.htlswArrotondaSconto == true) swarrotondasconto = true;

            ObservableCollection<Prenotazionicomponenti> listaospiti = new ObservableCollection<Prenotazionicomponenti>(cameracorrente.ListaComponenti);
            if (swcomponentiselezionati == true)
                listaospiti = new ObservableCollection<Prenotazionicomponenti>(cameracorrente.ListaComponenti.Where(x => x.swSelezionato == true));
            int numcomponenti = 1;
            prenotazionirisorse rg = DNROC.prenotazionirisorse
                                          .Include("prenotazionicomponentirisorse")
                                          .Include("prenotazionicomponentirisorse.prenotazionicomponenti")
                                          .First(x => x.IdPrenotazioniDettaglio == itemd.Id && x.Id == cameracorrente.Id);
            // Starts from the number of this room's links whose companion has swPresente set (true
            // or false) and grows by one per companion processed. Example: 2 such links and 3
            // companions checked in pass 3, 4, 5 to AggiornaAddebito in turn.
            numcomponenti = rg.prenotazionicomponentirisorse.Where(x => x.prenotazionicomponenti.swPresente != null).Count();
            using (IEnumerator<Prenotazionicomponenti> pc1 = listaospiti.GetEnumerator())
            {
                while (pc1.MoveNext())
                {
                    Prenotazionicomponenti pc = pc1.Current;

                    prenotazionicomponenti CompA = null;
                    #region Componenti
                    // Id 0 marks a companion not yet in the database; adding it to the detail's
                    // collection ties the new row to this booking detail.
                    if (pc.Id == 0)
                    {
                        CompA = new prenotazionicomponenti();
                        itemd.prenotazionicomponenti.Add(CompA);
                    }
                    else
                    {
                        CompA = DNROC.prenotazionicomponenti.First(z => z.Id == pc.Id);
                    }

                    // Companions that already have room links keep them unchanged; only unlinked
                    // ones are linked to this room.
                    if (CompA.prenotazionicomponentirisorse == null ||
                        CompA.prenotazionicomponentirisorse.Count() == 0)
                    {
                        prenotazionicomponentirisorse pcr = new prenotazionicomponentirisorse();
                        pcr.IdPrenotazioniRisorse = cameracorrente.Id;
                        CompA.prenotazionicomponentirisorse.Add(pcr);
                        // When the room ends before the last night, the companion also follows
                        // into the room starting the next day. Example: departure on the 10th and
                        // room end on the 5th looks for a room starting the 6th; if that one ends
                        // on the 7th, a third starting the 8th is linked. No further rooms are
                        // followed.
                        if (FunzioniNumeriche.IsNullOrZero(cameracorrente.DataFine) == false
                                       && cameracorrente.DataFine != itemd.DataPartenza.AddDays(-1))
                        {
                            prenotazionirisorse camAggiunta = GetCameraCambio(itemd.Id, cameracorrente.DataFine.Value.AddDays(1));
                            if (camAggiunta != null)
                            {
                                prenotazionicomponentirisorse pcr1 = new prenotazionicomponentirisorse();
                                pcr1.IdPrenotazioniRisorse = camAggiunta.Id;
                                CompA.prenotazionicomponentirisorse.Add(pcr1);
                                if (FunzioniNumeriche.IsNullOrZero(camAggiunta.DataFine) == false
                                       && camAggiunta.DataFine != itemd.DataPartenza.AddDays(-1))
                                {
                                    prenotazionirisorse camAggiunta2 = GetCameraCambio(itemd.Id, camAggiunta.DataFine.Value.AddDays(1));
                                    if (camAggiunta2 != null)
                                    {
                                        prenotazionicomponentirisorse pcr2 = new prenotazionicomponentirisorse();
                                        pcr2.IdPrenotazioniRisorse = camAggiunta2.Id;
                                        CompA.prenotazionicomponentirisorse.Add(pcr2);
                                    }
                                }
                            }


                        }
                    }
                    // The registry id comes from the model and may be null. Present flag, user
                    // code and timestamp are then set for every companion processed, including
                    // ones already in the database.
                    CompA.IdAnagrafica = pc.IdAnagrafica;
                    numcomponenti += 1;
                    CompA.swPresente = true;
                    CompA.UtenteCheckin = InfoGlobali.CodiceUtente;
                    CompA.DataOraCheckin = DateTime.Now;
                    #endregion

                    #region AddebitiForzati
                    // The charges are reloaded for each companion, so every charge is reapplied
                    // once per companion with the numcomponenti value current at that point.
                    List<prenotazioniaddebiti> lawa = DNROC.prenotazioniaddebiti
                                                           .Include("articoli")
                                                           .Include("addebiti")
                                                           .Where(z => z.IdPrenotazioniDettaglio == itemd.Id).ToList();
                    
                    foreach (prenotazioniaddebiti wa in lawa)
                    {
                        DateTime DTINIZIO = wa.DataInizio;
                        // A charge without an end date runs through the night before departure.
                        DateTime DTFINE = wa.DataFine ?? itemd.DataPartenza.AddDays(-1);
                        DateTime DTLOOP = DTFINE;
                        int per = 1;
                        // With no periodicity the loop end is pulled back to DataInizio, so the
                        // charge is applied exactly once, on bridator start date.
                        if (wa.Periodicita != null && wa.Periodicita != 0)
                        { per = (int)wa.Periodicita; }
                        else
                        { DTLOOP = wa.DataInizio; }
                        // Periodicita 30 means monthly via AddMonths rather than fixed 30-day
                        // steps. Example: period 7 from the 1st to the 20th applies on the 1st,
                        // 8th and 15th. Monthly from 31 January applies on the last day of
                        // February and then the 28th or 29th of March, because AddMonths clamps
                        // the day.
                        if (per != 30)
                        {

                            for (DateTime i = DTINIZIO; i <= DTLOOP; i = i.AddDays(per))
                            {
                            
                                AggiornaAddebito(DNROC, itemd, wa, numcomponenti, i, swarrotondasconto, CompA);
                            }
                        }
                        else
                        {
                            for (DateTime i = DTINIZIO; i <= DTLOOP; i = i.AddMonths(1))
                            {
                               
                                AggiornaAddebito(DNROC, itemd, wa, numcomponenti, i, swarrotondasconto, CompA);
                            }
                        }

                    }
                    #endregion
                }
            }
        }

        


        #region gestione Scansioni
        /// <summary>
        /// Joins companions to their room links on the companion id and keeps those linked to room
        /// id. A companion linked twice to the same room appears twice.
        /// </summary>
        internal ObservableCollection<Prenotazionicomponenti> GetComponentiPassportScan(int id)
        {
            ObservableCollection<Prenotazionicomponenti> pre = new ObservableCollection<Prenotazionicomponenti>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (prenotazionicomponenti item in DNROC.prenotazionicomponenti
                    .Join(
                        DNROC.prenotazionicomponentirisorse, comp => comp.Id,
                        prenotazionicomponentirisorse => prenotazionicomponentirisorse.IdPrenotazioniComponenti,
                        (comp, prenotazionicomponentirisorse) => new { comp, prenotazionicomponentirisorse })
                    .Where(h => h.prenotazionicomponentirisorse.IdPrenotazioniRisorse == id)
                    .Select(h => h.comp))
                {
                    Prenotazionicomponenti pc = new Prenotazionicomponenti();
                    // Copies the database row into the model object by matching properties, then
                    // fills Anagrafica with one separate lookup per companion that has a registry
                    // id.
                    Libreria.GestioneDB.CopiaProprieta(item, pc);
                    if (item.IdAnagrafica != null)
                        pc.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica((int)item.IdAnagrafica);
                    else pc.Anagrafica = null;
                    pre.Add(pc);
                }


            }
            return pre;
        }
        #endregion
    }
}
