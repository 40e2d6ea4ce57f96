/*
 * Reads, filters, saves and soft-cancels wedding and event records through a fresh
 * LibreriaDBContext per method, moving data between the matrimonieventi entity and the
 * MatrimoniEventi model with GestioneDB.CopiaProprieta. GetEventi builds a filtered, date-sorted
 * list. GetEvento loads one event with its charges and payments and may backfill the channel from
 * the contact table. GetNextEvento steps to the nearest event of the same structure by date.
 * GetIntestatari gathers the account holders from the event's two contacts and its cash entries.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using MatrimoniEventi.Model;
using GestioneAnagrafica.Model;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria;
using MatrimoniEventi.Model;
using GestioneAnagrafica.DataAccess;
using Libreria.Model;

namespace MatrimoniEventi.DataAccess
{
    public partial class MatrimoniEventiProvider
    {
        /// <summary>
        /// Filters on structure, date range and type run in the database. The state and contact
        /// filters run in memory, after the rows are loaded and the contact names are resolved. The
        /// result is sorted by DataEvento.
        /// </summary>
        public ObservableCollection<MatrimoniEventi.Model.MatrimoniEventi> GetEventi(StrutturaRicettiva struttura, Sala salafiltro, DateTime? dalladata, DateTime? alladata, string referente, ObservableCollection<Tabelle> stati, Tabelle TipoEventoFiltro)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // The anonymous projection keeps only the fields the list needs, plus both contact
                // navigations, so the names can be read once the query has run.
                var me = db.matrimonieventi;

                var ev = from evento in me select new { evento.Id, evento.IdStruttura, evento.DataEvento, evento.TipoEvento, evento.Stato, evento.PrezzoAdulti, evento.PrezzoBambini, evento.NumeroBambini, evento.NumeroOspiti, committente1 = evento.anagrafica, committente2 = evento.anagrafica_IdCommittente2 };

                // A structure with Id 0 counts as no filter, the same as a null structure.
                if (struttura != null && struttura.Id != 0)
                    ev = ev.Where(x => x.IdStruttura == struttura.Id);

                // Both date bounds are inclusive, and either one may be omitted to leave that side
                // open.
                if (dalladata.HasValue)
                    ev = ev.Where(x => x.DataEvento >= dalladata);

                if (alladata.HasValue)
                    ev = ev.Where(x => x.DataEvento <= alladata);

                if (TipoEventoFiltro != null)
                    ev = ev.Where(x => x.TipoEvento == TipoEventoFiltro.Codice);


                // Materialising here is needed because the state filter below removes items from a
                // List, which the IQueryable can't do.
                var eventiLista = ev.ToList();

                // The state filter applies only when at least one state is selected. It then drops
                // events whose Stato matches an unselected code. An event whose Stato is in no
                // entry of the list stays in the result. For example, with A selected and B
                // unselected, events in A or C stay and events in B go.
                if (stati != null && stati.FirstOrDefault(x => x.Selezionato == true) != null)
                {
                    
                    foreach(Tabelle p in stati.Where(x => x.Selezionato == false))
                    {
                        // ToList iterates over a snapshot, so RemoveAll can change eventiLista
                        // without breaking the enumeration.
                        foreach(var daeliminare in eventiLista.ToList())
                        {
                            if(daeliminare.Stato== p.Codice)
                            eventiLista.RemoveAll(le => le.Equals(daeliminare));
                        }
                    }
                }


                var eventi = new ObservableCollection<MatrimoniEventi.Model.MatrimoniEventi>();

                // Each row is copied into a new model by matching property names. The contacts'
                // RagionprineVane values fill Referente1 and Referente2 when those contacts exist.
                foreach (var eventiLocal in eventiLista)
                {
                    var listaeventi = new MatrimoniEventi.Model.MatrimoniEventi();
                    GestioneDB.CopiaProprieta(eventiLocal, listaeventi);

                    if (eventiLocal.committente1 != null)
                        listaeventi.Referente1 = eventiLocal.committente1.RagionprineVane;

                    if (eventiLocal.committente2 != null)
                        listaeventi.Referente2 = eventiLocal.committente2.RagionprineVane;

                    eventi.Add(listaeventi);
                }

                // The contact filter is a case-insensitive substring match on either contact's
                // RagionprineVane, applied after the names are resolved. An event with no contacts
                // is excluded whenever a filter text is given.
                if (!String.IsNullOrEmpty(referente))
                    eventi = new ObservableCollection<MatrimoniEventi.Model.MatrimoniEventi>(eventi.Where(x => (x.Referente1 != null && x.Referente1.ToUpper().Contains(referente.ToUpper())) || (x.Referente2 != null && x.Referente2.ToUpper().Contains(referente.ToUpper()))));

                // The description is looked up by code in tipieventi only for events that have a
                // type code.
                foreach (MatrimoniEventi.Model.MatrimoniEventi item in eventi)
                {
                    if (!String.IsNullOrEmpty(item.TipoEvento))
                        item.DescrizioneEvento = tipieventi.FirstOrDefault(x => x.Codice == item.TipoEvento).Descrizione;
                }

                return new ObservableCollection<MatrimoniEventi.Model.MatrimoniEventi>(eventi.OrderBy(x => x.DataEvento));

            }


        }


        /// <summary>
        /// Searches the same structure, excluding the current event, for the closest date forward
        /// (successivo) or backward. Because the bounds are inclusive, another event on the same
        /// date can be returned. When nothing matches, the current event itself is returned, so
        /// callers stay where they are.
        /// </summary>
        internal MatrimoniEventi.Model.MatrimoniEventi GetNextEvento(MatrimoniEventi.Model.MatrimoniEventi eventoCorrente, bool successivo)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                  MatrimoniEventi.Model.MatrimoniEventi progressivo = new MatrimoniEventi.Model.MatrimoniEventi();
                    var query = db.matrimonieventi.Where(eventi => eventi.IdStruttura == eventoCorrente.IdStruttura && eventi.Id != eventoCorrente.Id);

                    if (successivo)
                        query = query.Where(x => x.DataEvento >= eventoCorrente.DataEvento);
                    else
                        query = query.Where(x => x.DataEvento <= eventoCorrente.DataEvento);

                matrimonieventi progress = null;
                    // Sorting happens in memory after ToList, and FirstOrDefault then takes the
                    // nearest date in the chosen direction.
                    if (successivo)
                       progress = query.ToList().OrderBy(x => x.DataEvento).FirstOrDefault();
                    else
                        progress = query.ToList().OrderByDescending(x => x.DataEvento).FirstOrDefault();

                    if (progress == null)
                        return eventoCorrente;

                    GestioneDB.CopiaProprieta(progress, progressivo);
                    // UtenteCreazione carries the row's CodiceUtente, which CopiaProprieta does
                    // not map because the names differ.
                    progressivo.UtenteCreazione = progress.CodiceUtente;

                    return (progressivo);
            }


    

        }


        /// <summary>
        /// Works as an upsert: it updates the row with the model's Id, or adds a new row when none
        /// is found. It returns the result of GestioneDB.Salvadati.
        /// </summary>
        public Boolean AggiornaEvento(MatrimoniEventi.Model.MatrimoniEventi EventoCorrente)
        {

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                var newDoc = db.matrimonieventi.FirstOrDefault(x => x.Id == EventoCorrente.Id);
                if (newDoc == null)
                {
                    newDoc = new matrimonieventi();
                    // The new entity is added before the properties are copied, so the copied
                    // values are tracked and saved as an insert.
                    db.matrimonieventi.Add(newDoc);
                }
                GestioneDB.CopiaProprieta(EventoCorrente, newDoc);
                var ret = GestioneDB.Salvadati(db);

                // For a new event (Id 0), the row's Id is read after saving and written back, so
                // later calls with this model update that row instead of inserting again.
                if (EventoCorrente.Id == 0)
                    EventoCorrente.Id = newDoc.Id;

                return ret;
            }
        }

        /// <summary>
        /// Returns the holders for an event's payments, first committente 1 and 2, then the holders
        /// named on the event's cash entries. A person is skipped when GetAnagrafica returns null.
        /// </summary>
        internal ObservableCollection<Tabelle> GetIntestatari(int ideventoCorrente)
        {
            var intestatari = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext db = new LibreriaDBContext())

            {
                //committente 1 e 2

                var evento = db.matrimonieventi.FirstOrDefault(x => x.Id == ideventoCorrente);
                if (evento != null)
                {
                    if (evento.IdCommittente1.HasValue)
                    {
                        var buildingReference = GestioneAnagraficaProvider.GetAnagrafica(evento.IdCommittente1.Value);
                        if (buildingReference != null)
                            intestatari.Add(creaintestatario(buildingReference));
                    }

                    if (evento.IdCommittente2.HasValue)
                    {
                        var buildingReference = GestioneAnagraficaProvider.GetAnagrafica(evento.IdCommittente2.Value);
                        if (buildingReference != null)
                            intestatari.Add(creaintestatario(buildingReference));
                    }
                }
                

                // Cash-entry holders are added only if their Id is not already in the list, so a
                // person already listed as a contact or from an earlier entry appears once.
                foreach (cassa daticassa in db.cassa.Where(daticassa => daticassa.IdEvento == ideventoCorrente).ToList())
                {
                    if (intestatari.FirstOrDefault(x => x.Id == daticassa.IdAnagraficaIntestatario)== null)
                    { 
                        if (daticassa.IdAnagraficaIntestatario.HasValue)
                        {
                            var buildingReference = GestioneAnagraficaProvider.GetAnagrafica(daticassa.IdAnagraficaIntestatario.Value);
                            if (buildingReference != null)
                                intestatari.Add(creaintestatario(buildingReference));
                        }
                    }
                }

                

            }
            return intestatari;
        }
        /// <summary>
        /// Turns a registry record into a Tabelle entry, with Id as the key and RagionprineVane as
        /// the text shown.
        /// </summary>
        private Tabelle creaintestatario(Anagrafica anagrafe)
        {
            return new Tabelle() { Id = anagrafe.Id, Descrizione = anagrafe.RagionprineVane };
        }


        /// <summary>
        /// Cancels by setting Stato to "CC" rather than deleting the row. If the Id is not found,
        /// nothing changes, but the save still runs.
        /// </summary>
        internal void CancellaEvento(MatrimoniEventi.Model.MatrimoniEventi EventoCorrente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                var evento = db.matrimonieventi.FirstOrDefault(x => x.Id == EventoCorrente.Id);
                if (evento!= null)
                {
                    evento.Stato = "CC";
                }

                GestioneDB.Salvadati(db);

            }
        }

        /// <summary>
        /// Builds the full model for one event: copied fields, a creation text when both user and
        /// date are present, the channel, and the charges and payments from GetAddebiti and
        /// GetConti.
        /// </summary>
        internal MatrimoniEventi.Model.MatrimoniEventi GetEvento(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())

            {


                // The event is expected to exist, because bridator fields are read below with no null
                // check.
                var evento = db.matrimonieventi.Where(eventi => eventi.Id == id).FirstOrDefault();

                MatrimoniEventi.Model.MatrimoniEventi mod = new MatrimoniEventi.Model.MatrimoniEventi();

                GestioneDB.CopiaProprieta(evento, mod);


                if (!String.IsNullOrEmpty(evento.CodiceUtente) && evento.DataCreazione.HasValue)
                    mod.DescrizioneUtente = "Evento creato il " + evento.DataCreazione.ToString() + " dall'utente " + evento.CodiceUtente;

                // When the event has no channel, the channel is taken from bridator contact record and
                // saved back to the event.
                if (!mod.IdCanale.HasValue)
                    mod.IdCanale = setCanaleEvento(mod.Id);

                mod.Addebiti = GetAddebiti(mod.Id);
                mod.Acconti = GetConti(mod.Id);
                mod.UtenteCreazione = evento.CodiceUtente;
                return (mod);
            }

        }

        /// <summary>
        /// Uses the IdCanale of the first contact row linked to the event. When that value is
        /// present, it is also written to the event row and saved at once with SaveChanges. It
        /// returns null when no contact row or no channel exists.
        /// </summary>
        private int? setCanaleEvento(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())

            {

                //se il canale nella tabella eventi è nullo lo aggiorno dalla tabella contatti
                //agguiorno anche il canale nella tabella eventi

                var canale = db.matrimonicontatti.Where(matrimonicontatti => matrimonicontatti.IdEvento == id ).Select(matrimonicontatti=>matrimonicontatti.IdCanale).FirstOrDefault();
                if (canale.HasValue)
                {
                    var evento = db.matrimonieventi.Where(matrimonieventi => matrimonieventi.Id == id).FirstOrDefault();
                    evento.IdCanale = canale;
                    db.SaveChanges();
                }


                return canale;
            }
        }

        /// <summary>
        /// Reassigns the event to another user code, and saves only when the event exists.
        /// </summary>
        internal void CambiaUtente(int id, string codiceutente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())

            {


                var evento = db.matrimonieventi.FirstOrDefault(eventi => eventi.Id == id);
                if (evento != null)
                {
                    evento.CodiceUtente = codiceutente;
                    GestioneDB.Salvadati(db);
                }

            }
        }

        /// <summary>
        /// Returns true only when the event's CodiceUtente is exactly "UTENTE1", with a
        /// case-sensitive comparison.
        /// </summary>
        internal Boolean swUtenteModificabile(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
                return (db.matrimonieventi.FirstOrDefault(eventi => eventi.Id == id).CodiceUtente == "UTENTE1");


            
        }
    }
}
