/*
 * Reads and writes the agenda module's data through short-lived LibreriaDBContext instances: a
 * technician's appointments and events, communications between technicians, mail accounts, expense
 * notes and monthly payroll deadlines. The constructor loads lookup lists (technicians, clients,
 * parties, recurrence, type and state tables, products) once into fields, and the Get methods hand
 * out those same collections. AggiungiAgenda maps database rows to view models through these
 * caches, so agenda reads depend on what the constructor loaded. Agenda reads expand recurring
 * rows into one entry per matching day and split multi-day rows into one entry per day. They then
 * drop occurrences that edited or deleted copies replace.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using GestioneAnagrafica.Model;
using Agenda.Model;
using Microsoft.EntityFrameworkCore;
using System.Windows.Controls;
using LibreriaWS.WSAppuntamenti;

namespace Agenda.DataAccess
{
    /// <summary>
    /// Keeps the lookup caches as instance state; apart from LComunicazioni and LAccount, which
    /// their loaders clear and refill, they are filled only by the constructor, so rows added to
    /// those tables later are not seen by an existing instance.
    /// </summary>
    public class AgendaProvider
    {
        /// <summary>
        /// Internal technicians, each tagged TipoTecnicoComunicazione "P"; AggiungiAgenda,
        /// GetTecnico, GetComunicazione and CaricaComunicazioni resolve technician ids against this
        /// list.
        /// </summary>
        private ObservableCollection<Agenda.Model.Tecnico> LTecnici = new ObservableCollection<Agenda.Model.Tecnico>();
        /// <summary>
        /// Non-person recipients: a "TUTTI" entry of type "G" with the default Id, then one "C"
        /// entry per category. CaricaComunicazioni falls back to this list when an id is not found
        /// among the "P" technicians.
        /// </summary>
        public ObservableCollection<Agenda.Model.Tecnico> ListaAltriTecnici = new ObservableCollection<Agenda.Model.Tecnico>();
        private ObservableCollection<Agenda.Model.Clienti> LClienti = new ObservableCollection<Agenda.Model.Clienti>();
        /// <summary>
        /// Holds only Id and RagionprineVane of every party; AggiungiAgenda looks parties up here
        /// by IdAnagrafica.
        /// </summary>
        private ObservableCollection<Anagrafica> LAnagrafica = new ObservableCollection<Anagrafica>();
        private ObservableCollection<Tabelle> LRicorrenze = new ObservableCollection<Tabelle>();
        private ObservableCollection<Tabelle> LTAgenda = new ObservableCollection<Tabelle>();
        /// <summary>
        /// Cleared and refilled by every CaricaComunicazioni call and returned by reference, so a
        /// collection a caller got earlier changes with each later load.
        /// </summary>
        private ObservableCollection<Agenda.Model.Comunicazioni> LComunicazioni= new ObservableCollection<Agenda.Model.Comunicazioni>();
        /// <summary>
        /// Same pattern as LComunicazioni: CaricaAccount clears and refills this instance.
        /// </summary>
        private ObservableCollection<Agenda.Model.Account> LAccount = new ObservableCollection<Agenda.Model.Account>();
        private ObservableCollection<Tabelle> LStato = new ObservableCollection<Tabelle>();
        private ObservableCollection<Agenda.Model.Prodotti> LProdotti = new ObservableCollection<Agenda.Model.Prodotti>();
        /// <summary>
        /// Field initializers run before the constructor body, so Categorie is already loaded when
        /// CaricaDati builds ListaAltriTecnici from it.
        /// </summary>
        private ObservableCollection<Tabelle> Categorie = GestoreTabelle.GetTabelle(1);

        public AgendaProvider()
        {
            // All cache queries run synchronously here, so a database failure surfaces as an
            // exception from the constructor.
            CaricaDati();
        }

        private void CaricaDati()
        {
            // One context serves every cache query below and is disposed once they have all run.
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                // Agenda types; AggiungiAgenda matches them by Codice against the row's
                // TipoAgenda, and Aggiorna writes the chosen entry's Codice back.
                LTAgenda = GestoreTabelle.GetTabelle(12);


                LRicorrenze = GestoreTabelle.GetTabelle(13);
                // The empty Tabelle is inserted before the table entries, so index 0 of the
                // recurrence list is always the blank item.
                LRicorrenze.Insert(0, new Tabelle());

                LStato = GestoreTabelle.GetTabelle(15);
                // Replaces the loaded collection with a copy that leaves out the entry whose Id is
                // 309.
                LStato = new ObservableCollection<Tabelle>(LStato.Where(x => x.Id != 309));

                ListaAltriTecnici.Add(new Agenda.Model.Tecnico{Descrizione = "TUTTI", TipoTecnicoComunicazione = "G"});
                // Categories are added in description order after the "TUTTI" entry, each keeping
                // its table Id; CaricaComunicazioni compares "C" recipient ids with a technician's
                // Tipo, not with these ids.
                foreach (Tabelle item in Categorie.OrderBy(x => x.Descrizione))
                {
                    Agenda.Model.Tecnico tecnico = new Agenda.Model.Tecnico();
                    tecnico.TipoTecnicoComunicazione = "C";
                    tecnico.Descrizione = item.Descrizione;
                    tecnico.Id = item.Id;
                    ListaAltriTecnici.Add(tecnico);
                }

                // An inner join, so a technician whose IdAnagrafica has no party row is left out
                // of LTecnici and cannot be resolved by GetTecnico or AggiungiAgenda.
                var listatecnici = (from Ttecnici in BRIRAFEN.tecnici join Tana in BRIRAFEN.anagrafica on Ttecnici.IdAnagrafica equals Tana.Id select new { tecnico = Ttecnici, anagrafica = Tana }).ToList();

                foreach (var tecnici in listatecnici)
                {
                    Agenda.Model.Tecnico item = new Agenda.Model.Tecnico();
                    item.Id = tecnici.tecnico.Id;
                    item.Descrizione = tecnici.anagrafica.RagionprineVane;
                    item.Email = tecnici.anagrafica.IndirizzoEmail;
                    // "P" marks a person; GetComunicazione and CaricaComunicazioni filter on this
                    // tag when resolving names.
                    item.TipoTecnicoComunicazione = "P";
                    item.Tipo = tecnici.tecnico.Tipo;
                    LTecnici.Add(item);
                }

                // Inner join again: internal clients without a party row are skipped.
                var listaclienti = (from Tcli in BRIRAFEN.clientiinterno join Tana in BRIRAFEN.anagrafica on Tcli.IdAnagrafica equals Tana.Id select new { cliente = Tcli, anagrafica = Tana }).ToList();

                foreach (var clientiinterno in listaclienti)
                {
                    Agenda.Model.Clienti item = new Agenda.Model.Clienti();
                    item.Id = clientiinterno.cliente.Id;
                    item.Descrizione = clientiinterno.anagrafica.RagionprineVane;
                    item.IdAnagrafica = clientiinterno.anagrafica.Id;
                    item.Km = clientiinterno.cliente.DistanzaKm;
                    LClienti.Add(item);
                }

                // Streams the whole party table while the context is open and copies only Id and
                // name.
                foreach (var anagrafica in BRIRAFEN.anagrafica)
                {
                    GestioneAnagrafica.Model.Anagrafica item = new GestioneAnagrafica.Model.Anagrafica();
                    item.Id = anagrafica.Id;
                    item.RagionprineVane = anagrafica.RagionprineVane;
                    LAnagrafica.Add(item);
                }

                // An article is left out only when both swMatricole and swMetel are true; either
                // flag being false is enough to include it.
                foreach (var articoli in BRIRAFEN.articoli.Where(x => x.swMatricole == false || x.swMetel == false))
                {
                    Agenda.Model.Prodotti item = new Agenda.Model.Prodotti();
                    item.Id = articoli.Id;
                    item.Descrizione = articoli.Descrizione;
                    LProdotti.Add(item);
                }

            }
            
        }

        /// <summary>
        /// Appointments are the agenda rows of type "A"; the shared loader does the expansion and
        /// filtering.
        /// </summary>
        public ObservableCollection<Agenda.Model.Agenda> CaricaDatiAgenda(DateTime DataInizioFiltro, DateTime DataFineFiltro, Agenda.Model.Tecnico TecnicoFiltro)
        {
           
            string tipo = "A";
            return CaricaDati(DataInizioFiltro, DataFineFiltro, TecnicoFiltro, tipo);
        }

        /// <summary>
        /// Returns an empty collection when TecnicoFiltro is null. Otherwise it reads the
        /// technician's rows of the given type whose span overlaps the filter dates, expands each
        /// into per-day entries and collects (Id, day) pairs of occurrences to hide. It removes
        /// those after all rows are processed, then keeps only entries starting or ending within
        /// the filter dates.
        /// </summary>
        private ObservableCollection<Agenda.Model.Agenda> CaricaDati(DateTime DataInizioFiltro, DateTime DataFineFiltro, Agenda.Model.Tecnico TecnicoFiltro, string tipo)
        {
            var lagenda = new ObservableCollection<Agenda.Model.Agenda>();
            if (TecnicoFiltro != null)
            {
                // An occurrence is identified by its row Id plus its DataInizio, so hiding one day
                // of a series leaves the other days in place.
                List<DaEliminare> Daeliminare = new List<DaEliminare>();

                using (var BRIRAFEN = new LibreriaDBContext())
                {
                    // Dates are compared without time of day. For example, filter days 10–16 and a
                    // row from day 8 to day 11: 8 ≤ 16 and 11 ≥ 10, so the row is read.
                    var listaagenda = (from Tagenda in BRIRAFEN.agenda
                                       where Tagenda.TipoAgenda == tipo & Tagenda.tecnici.Id == TecnicoFiltro.Id & Tagenda.DataInizio.Date <= DataFineFiltro.Date & Tagenda.DataFine.Date >= DataInizioFiltro.Date
                                       select new
                                       {
                                           agenda = Tagenda,
                                           tecnico = Tagenda.tecnici,
                                           anatecnico = Tagenda.tecnici.anagrafica,
                                           anacliente = Tagenda.anagrafica,
                                           notaspese = BRIRAFEN.notaspese.Where(Tnota => Tnota.IdAgenda == Tagenda.Id).ToList(),
                                       }
                    ).ToList();

                    foreach (var agenda in listaagenda)
                    {
                        
                        if (agenda.agenda.TipoRicorrenza == null)
                        {
                            // A non-recurring row is split by AggiungiAppuntamento into one entry
                            // per day it spans.
                            AggiungiAppuntamento(lagenda, AggiungiAgenda(agenda.agenda));
                            // A row with IdEliminato set marks a deletion: both the referenced
                            // occurrence and this marker row itself are queued for removal on this
                            // row's start day, so neither is shown.
                            if (agenda.agenda.IdEliminato != 0)
                            {
                                Daeliminare.Add(new DaEliminare { id = agenda.agenda.IdEliminato, data = agenda.agenda.DataInizio });
                                Daeliminare.Add(new DaEliminare { id = agenda.agenda.Id, data = agenda.agenda.DataInizio });
                            }
                            // A row with IdModificato set replaces the referenced occurrence on
                            // its start day; only the referenced one is queued, so this edited
                            // copy stays.
                            if (agenda.agenda.IdModificato != 0)
                                Daeliminare.Add(new DaEliminare { id = agenda.agenda.IdModificato, data = agenda.agenda.DataInizio });
                        }
                        else
                        {
                            // A recurring row is expanded only if it is not a deletion marker,
                            // starts by the filter end, and has no ScadenzaRicorrenze or one not
                            // before the filter start.
                            if (agenda.agenda.IdEliminato == 0 & agenda.agenda.DataInizio <= DataFineFiltro & (agenda.agenda.ScadenzaRicorrenze == null || (agenda.agenda.ScadenzaRicorrenze != null & agenda.agenda.ScadenzaRicorrenze >= DataInizioFiltro)))
                            {
                                // Visits every day of the filter inclusively: filter days 10 to 16
                                // give Days = 6, so i runs 0..6 over seven days.
                                for (int i = 0; i <= DataFineFiltro.Subtract(DataInizioFiltro).Days; i++)
                                {
                                    DateTime data = DataInizioFiltro.AddDays(i);
                                    switch (agenda.agenda.TipoRicorrenza)
                                    {
                                        case "A":
                                            // Projects the visited day onto the row's start year
                                            // and adds it when that date lies between the row's
                                            // DataInizio and DataFine.
                                            DateTime ricorrenza = new DateTime(agenda.agenda.DataInizio.Year, data.Month, data.Day);
                                            if (agenda.agenda.DataInizio <= ricorrenza & (agenda.agenda.DataFine >= ricorrenza)) lagenda.Add(AggiungiAgenda(agenda.agenda, data));
                                            break;
                                        case "M":
                                            // Monthly: the visited day is added when its day of
                                            // month equals the row's start day of month.
                                            if (agenda.agenda.DataInizio.Day == data.Day) lagenda.Add(AggiungiAgenda(agenda.agenda, data));
                                            break;
                                        case "S":
                                            // Weekly: one weekday from GiornoRicorrenza, only on
                                            // or after the start and up to ScadenzaRicorrenze when
                                            // set.
                                            if ((GiornoRicorrenza(agenda.agenda) == data.DayOfWeek) & (agenda.agenda.ScadenzaRicorrenze == null || (agenda.agenda.ScadenzaRicorrenze != null & data <= agenda.agenda.ScadenzaRicorrenze)) & (data >= agenda.agenda.DataInizio)) lagenda.Add(AggiungiAgenda(agenda.agenda, data));
                                            break;
                                        case "G":
                                            // Daily: every visited day gets an occurrence.
                                            lagenda.Add(AggiungiAgenda(agenda.agenda, data));
                                            break;
                                    }
                                    if (agenda.agenda.IdEliminato != 0)
                                        Daeliminare.Add(new DaEliminare { id = agenda.agenda.IdEliminato, data = data });
                                    // A recurring row with IdModificato hides the referenced
                                    // occurrence on every visited day, whether or not this row
                                    // produced an entry that day.
                                    if (agenda.agenda.IdModificato != 0)
                                        Daeliminare.Add(new DaEliminare { id = agenda.agenda.IdModificato, data = data });
                                }
                            }
                        }
                    }
                }

                //Cancella gli appuntamenti eliminati o modificati (nuova ocorrenza)
                foreach (var id in Daeliminare)
                {
                    // Each queued pair removes at most one entry, the first with that Id and start
                    // day.
                    var agenda = lagenda.FirstOrDefault(x => x.Id == id.id & x.DataInizio == id.data);
                    if (agenda != null) lagenda.Remove(agenda);
                }
                
            }
            // & binds tighter than |, so an entry is kept when its start lies within the filter
            // dates or its end does.
            ObservableCollection<Agenda.Model.Agenda> lagendanew = new ObservableCollection<Agenda.Model.Agenda>(lagenda.Where(z =>
                             z.DataInizio >= DataInizioFiltro.Date & z.DataInizio <= DataFineFiltro.Date | z.DataFine >= DataInizioFiltro.Date & z.DataFine <= DataFineFiltro.Date));

            return lagendanew;
        }

        /// <summary>
        /// Splits a multi-day appointment into per-day clones: the first day ends at 19:00, middle
        /// days run 08:00–19:00 and the last day keeps the original end time. Example: day 1 at
        /// 14:00 to day 3 at 12:00 gives day 1 14:00–19:00, day 2 08:00–19:00, day 3 08:00–12:00.
        /// </summary>
        private void AggiungiAppuntamento(ObservableCollection<Agenda.Model.Agenda> lagenda, Agenda.Model.Agenda agenda)
        {
            // Full DateTime equality, so the time part of the dates takes part in choosing between
            // adding and splitting.
            if (agenda.DataInizio == agenda.DataFine)
                lagenda.Add(agenda);
            else
            {
                var anewvolume = (Agenda.Model.Agenda)agenda.Clone();
                anewvolume.OraFine = new TimeSpan(19, 0, 0);
                anewvolume.DataFine = agenda.DataInizio;
                lagenda.Add(anewvolume);

                // Starts the day after DataInizio and includes DataFine itself, which gets the
                // original OraFine.
                for (var data = agenda.DataInizio.AddDays(1); data <= agenda.DataFine; data = data.AddDays(1))
                {
                    var newvolume = (Agenda.Model.Agenda)agenda.Clone();
                    newvolume.DataInizio = data;
                    newvolume.OraInizio = new TimeSpan(8, 0, 0);
                    newvolume.DataFine = data;
                    if (agenda.DataFine != data)
                        newvolume.OraFine = new TimeSpan(19, 0, 0);
                    else
                        newvolume.OraFine = agenda.OraFine;
                    lagenda.Add(newvolume);
                }
            }
        }

        /// <summary>
        /// Events are type "T" rows, expanded like appointments. With letti every event is
        /// returned; otherwise an event is dropped when its first reminder due within the filter
        /// dates has Stato true. The result is ordered by DataInizio.
        /// </summary>
        public ObservableCollection<Agenda.Model.Agenda> CaricaDatiEventi(DateTime DataInizioFiltro, DateTime DataFineFiltro, bool letti, Agenda.Model.Tecnico TecnicoFiltro)
        {
            var eventi = new ObservableCollection<Agenda.Model.Agenda>();
            string tipo = "T";
            var listaeventi = CaricaDati(DataInizioFiltro, DataFineFiltro, TecnicoFiltro, tipo);
            ObservableCollection<promemoria> lpromemoria;
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Loads every reminder with its agenda into memory before filtering, so the
                // lookups below run in memory.
                lpromemoria = new ObservableCollection<promemoria>(BRIRAFEN.promemoria.Include("agenda"));
            }
            
            foreach (var Tagenda in listaeventi)
            {
                if (letti)
                {
                    eventi.Add(Tagenda);
                    continue;
                }

                // Only the first reminder of the event due within the range is considered, even if
                // several exist.
                var promemoria = lpromemoria.FirstOrDefault(z => z.agenda.Id == Tagenda.Id & z.DataScadenza >= DataInizioFiltro && z.DataScadenza <= DataFineFiltro);

                if (promemoria == null || !promemoria.Stato)
                {
                    eventi.Add(Tagenda);
                }
            }

            ObservableCollection<Agenda.Model.Agenda> eventinew = new ObservableCollection<Agenda.Model.Agenda>(eventi.OrderBy(x => x.DataInizio));

            return eventinew;

        }

        /// <summary>
        /// Writes the occurrence day into the passed row's own DataInizio and DataFine before
        /// mapping, so the row object holds that day after the call.
        /// </summary>
        private Agenda.Model.Agenda AggiungiAgenda(Libreria.Model.agenda agenda, DateTime data)
        {
            agenda.DataInizio = data;
            agenda.DataFine = data;
            return AggiungiAgenda(agenda);
        }

        /// <summary>
        /// Returns the last flagged weekday checked in the order Sunday to Friday, and Saturday
        /// when none is set; RicorrenzaSabato is not read. Example: Monday and Thursday both set
        /// gives Thursday.
        /// </summary>
        private DayOfWeek GiornoRicorrenza(Libreria.Model.agenda agenda)
        {
            DayOfWeek result = DayOfWeek.Saturday;
            if (agenda.RicorrenzaDomenica == true) result = DayOfWeek.Sunday;
            if (agenda.RicorrenzaLunedi == true) result = DayOfWeek.Monday;
            if (agenda.RicorrenzaMartedi == true) result = DayOfWeek.Tuesday;
            if (agenda.RicorrenzaMercoledi == true) result = DayOfWeek.Wednesday;
            if (agenda.RicorrenzaGiovedi == true) result = DayOfWeek.Thursday;
            if (agenda.RicorrenzaVenerdi == true) result = DayOfWeek.Friday;


            return result;

        }
        /// <summary>
        /// Sets the flag matching DataInizio's weekday and clears no other flag; Aggiorna calls it
        /// before copying the flags to the row, so the new flag is saved with them.
        /// </summary>
        private void settaGiorno(Agenda.Model.Agenda agenda)
        {
            switch (agenda.DataInizio.DayOfWeek)
            {
                case DayOfWeek.Sunday:
                    agenda.RicorrenzaDomenica = true;
                    break;
                case DayOfWeek.Monday:
                    agenda.RicorrenzaLunedi = true;
                    break;
                case DayOfWeek.Tuesday:
                    agenda.RicorrenzaMartedi = true;
                    break;
                case DayOfWeek.Wednesday:
                    agenda.RicorrenzaMercoledi = true;
                    break;
                case DayOfWeek.Thursday:
                    agenda.RicorrenzaGiovedi = true;
                    break;
                case DayOfWeek.Friday:
                    agenda.RicorrenzaVenerdi = true;
                    break;
                case DayOfWeek.Saturday:
                    agenda.RicorrenzaSabato = true;
                    break;

            }
        }

        /// <summary>
        /// Maps a database row to the view model. It opens bridator own context and queries expense
        /// notes once per call, so an expanded series issues one query per occurrence.
        /// </summary>
        private Agenda.Model.Agenda AggiungiAgenda(Libreria.Model.agenda agenda)
        {
            Agenda.Model.Agenda appuntamento = new Agenda.Model.Agenda();
            Agenda.Model.NotaSpese nota = new Agenda.Model.NotaSpese();
            appuntamento.Id = agenda.Id;
            // Resolves the technician from the cache; the result is null for a technician not
            // loaded into LTecnici.
            appuntamento.Tecnico = LTecnici.FirstOrDefault(z => z.Id == agenda.IdTecnico);
            appuntamento.Oggetto = agenda.Oggetto;
            appuntamento.Luogo = agenda.Luogo;
            appuntamento.DataInizio = agenda.DataInizio;
            appuntamento.DataFine = agenda.DataFine;
            appuntamento.OraInizio = agenda.OraInizio;
            appuntamento.OraFine = agenda.OraFine;
            appuntamento.FlagGiornoIntero = agenda.FlagGiornoIntero;
            appuntamento.TipoAgenda = LTAgenda.FirstOrDefault(z => z.Codice == agenda.TipoAgenda);
            // A missing reminder flag becomes false on the view model.
            appuntamento.FlagPromemoria = agenda.FlagPromemoria.HasValue ? agenda.FlagPromemoria.Value : false;
            // The recurrence is left unset for non-recurring rows rather than pointing at the
            // blank list entry.
            if (agenda.TipoRicorrenza != null) appuntamento.TipoRicorrenza = LRicorrenze.FirstOrDefault(z => z.Codice == agenda.TipoRicorrenza);
            appuntamento.NumeroRicorrenze = agenda.NumeroRicorrenze == null ? (int?)null : (int)agenda.NumeroRicorrenze;
            appuntamento.ScadenzaRicorrenze = agenda.ScadenzaRicorrenze;
            appuntamento.FrequenzaRicorrenza = agenda.FrequenzaRicorrenza == null ? (int?)null : (int)agenda.FrequenzaRicorrenza;
            appuntamento.SoloFeriale = agenda.SoloFeriale;
            appuntamento.RicorrenzaLunedi = agenda.RicorrenzaLunedi;
            appuntamento.RicorrenzaMartedi = agenda.RicorrenzaMartedi;
            appuntamento.RicorrenzaMercoledi = agenda.RicorrenzaMercoledi;
            appuntamento.RicorrenzaGiovedi = agenda.RicorrenzaGiovedi;
            appuntamento.RicorrenzaVenerdi = agenda.RicorrenzaVenerdi;
            appuntamento.RicorrenzaSabato = agenda.RicorrenzaSabato;
            appuntamento.RicorrenzaDomenica = agenda.RicorrenzaDomenica;
            appuntamento.GiornoRicorrenza = agenda.GiornoRicorrenza == null ? (int?)null : (int)agenda.GiornoRicorrenza;
            appuntamento.NumeroSettimana = agenda.NumeroSettimana;
            appuntamento.MeseRicorrenza = agenda.MeseRicorrenza == null ? (int?)null : (int)agenda.MeseRicorrenza;
            appuntamento.IdModificato = agenda.IdModificato;
            appuntamento.IdEliminato = agenda.IdEliminato;

            // The party is looked up in the LAnagrafica cache by IdAnagrafica.
            if (agenda.IdAnagrafica != null)
                appuntamento.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)LAnagrafica.FirstOrDefault(z => z.Id == agenda.IdAnagrafica).Clone();
            appuntamento.ListaNotaSpese = new ObservableCollection<Agenda.Model.NotaSpese>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.notaspese.Where(x => x.IdAgenda == agenda.Id))
                {
                    nota = new Agenda.Model.NotaSpese();
                    // Each note keeps a back reference to its appointment, which SalvaNotaSpese
                    // uses to find the agenda row.
                    nota.Appuntamento = appuntamento;
                    nota.Data = item.Data;
                    nota.Descrizione = item.Descrizione;
                    nota.Id = item.Id;
                    nota.KmMezzoProprio = item.KmMezzoProprio;
                    nota.Pedaggi = item.Pedaggi;
                    nota.Tratta = item.Tratta;
                    nota.Varie = item.Varie;
                    nota.Vitto = item.Vitto;
                    appuntamento.ListaNotaSpese.Add(nota);
                }
            }

            return appuntamento;
        }

        // Restituisce l'elenco di tutti i tecnici interni inseriti nella tabella tecnici
        public ObservableCollection<Agenda.Model.Tecnico> GetTecnici()
        {
            return LTecnici;
        }

        // Restituisce l'elenco di tutti i clienti inseriti nella tabella clienti
        public ObservableCollection<Agenda.Model.Clienti> GetClienti()
        {
            return LClienti;
        }

        // Restituisce l'elenco di tutti le ricorrenze definite in tabella
        public ObservableCollection<Tabelle> GetRicorrenze()
        {
            return LRicorrenze;
        }

        /// <summary>
        /// Returns the same cached agenda-type list that AggiungiAgenda uses for lookups.
        /// </summary>
        public ObservableCollection<Tabelle> GetTipoAgenda()
        {
            return LTAgenda;
        }

        /// <summary>
        /// Upserts one agenda row by Id, inserting when no row has it. It also changes the passed
        /// view model: a null full-day flag becomes false, full-day sets its times to 09:00–19:00,
        /// and a weekly recurrence sets the start weekday flag. The reminder row is added or
        /// removed in the same save.
        /// </summary>
        public void Aggiorna(Agenda.Model.Agenda Tagenda)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.agenda.FirstOrDefault(z => z.Id == Tagenda.Id);

                if (value == null)
                {
                    value = new Libreria.Model.agenda();
                    BRIRAFEN.agenda.Add(value);
                }

                // Tagenda.Tecnico and Tagenda.TipoAgenda are read without null checks, so both
                // must be set before saving.
                value.tecnici = BRIRAFEN.tecnici.FirstOrDefault(z => z.Id == Tagenda.Tecnico.Id);
                value.Oggetto = Tagenda.Oggetto;
                value.Luogo = Tagenda.Luogo;
                value.DataInizio = Tagenda.DataInizio;
                value.DataFine = Tagenda.DataFine;
                // Normalizes the flag first so both the full-day test and the stored value see
                // false rather than null.
                if (Tagenda.FlagGiornoIntero == null) Tagenda.FlagGiornoIntero = false;
                if (Tagenda.FlagGiornoIntero == true) {

                    Tagenda.OraInizio = new TimeSpan(9, 0, 0);
                    Tagenda.OraFine = new TimeSpan(19, 0, 0);
                }
                value.OraInizio = Tagenda.OraInizio;
                value.OraFine = Tagenda.OraFine;
                // An end not after the start becomes start plus 30 minutes: 10:00–09:30 is saved
                // as 10:00–10:30. With a null OraFine the lifted comparison is false and nothing
                // changes.
                if (value.OraFine <= value.OraInizio)
                {
                    value.OraFine = value.OraInizio.Value.Add(new TimeSpan(0,30,0));

                }
                value.FlagGiornoIntero = Tagenda.FlagGiornoIntero;
                value.TipoAgenda = Tagenda.TipoAgenda.Codice;
                value.FlagPromemoria = Tagenda.FlagPromemoria;
                if (Tagenda.TipoRicorrenza != null)
                {
                    value.TipoRicorrenza = Tagenda.TipoRicorrenza.Codice;
                    // Runs before the weekday flags are copied below, so the flag set from
                    // DataInizio is part of what is stored.
                    if (Tagenda.TipoRicorrenza.Codice == "S") settaGiorno(Tagenda);
                }
                // The int values are narrowed to byte; in the default unchecked context a value
                // above 255 wraps, for example 300 is stored as 44.
                value.NumeroRicorrenze = Tagenda.NumeroRicorrenze == null ? (byte?)null : (byte)Tagenda.NumeroRicorrenze;
                value.ScadenzaRicorrenze = Tagenda.ScadenzaRicorrenze;
                value.FrequenzaRicorrenza = Tagenda.FrequenzaRicorrenza == null ? (byte?)null : (byte)Tagenda.FrequenzaRicorrenza;
                value.SoloFeriale = Tagenda.SoloFeriale;
                value.RicorrenzaLunedi = Tagenda.RicorrenzaLunedi;
                value.RicorrenzaMartedi = Tagenda.RicorrenzaMartedi;
                value.RicorrenzaMercoledi = Tagenda.RicorrenzaMercoledi;
                value.RicorrenzaGiovedi = Tagenda.RicorrenzaGiovedi;
                value.RicorrenzaVenerdi = Tagenda.RicorrenzaVenerdi;
                value.RicorrenzaSabato = Tagenda.RicorrenzaSabato;
                value.RicorrenzaDomenica = Tagenda.RicorrenzaDomenica;
                value.GiornoRicorrenza = Tagenda.GiornoRicorrenza == null ? (byte?)null : (byte)Tagenda.GiornoRicorrenza;
                value.NumeroSettimana = Tagenda.NumeroSettimana;
                value.MeseRicorrenza = Tagenda.MeseRicorrenza == null ? (byte?)null : (byte)Tagenda.MeseRicorrenza;
                // A null id on the view model leaves the row's previous IdModificato, and likewise
                // IdEliminato below, unchanged.
                if (Tagenda.IdModificato != null)
            value.IdModificato = (int)Tagenda.IdModificato;
                if (Tagenda.IdEliminato != null)
            value.IdEliminato = (int)Tagenda.IdEliminato;
                if (Tagenda.Anagrafica != null)
                {
                    value.anagrafica = BRIRAFEN.anagrafica.FirstOrDefault(z => z.Id == Tagenda.Anagrafica.Id);
                }
                else
                {
                    value.anagrafica = null;
                }

                // Each save with the flag on adds a new reminder row due on DataInizio, notified
                // today and with Stato true.
                if (Tagenda.FlagPromemoria == true)
                {
                    promemoria promemoria = new promemoria();
                    promemoria.agenda = value;
                    promemoria.DataScadenza = Tagenda.DataInizio;
                    promemoria.DataNotifica = DateTime.Today;
                    promemoria.Stato = true;
                    BRIRAFEN.promemoria.Add(promemoria);
                }
                else
                {
                    // With the flag off, the first reminder due exactly on DataInizio is removed,
                    // if any.
                    var promemoria = BRIRAFEN.promemoria.FirstOrDefault(x => x.agenda.Id == Tagenda.Id & x.DataScadenza == Tagenda.DataInizio);
                    if (promemoria != null) BRIRAFEN.promemoria.Remove(promemoria);
                }

                // The agenda row and its reminder change are written in one save.
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Reads the Studio value of the company whose Id matches idAziendaCorrente.
        /// </summary>
        internal int? GetIdStudio(short? idAziendaCorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var anagrafica = BRIRAFEN.aziende.FirstOrDefault(x => x.Id == idAziendaCorrente);
                return anagrafica.Studio;
            }
        }

        /// <summary>
        /// Builds a studio list with a blank first entry, then one entry per studio named after its
        /// party; studios without a party row are dropped by the inner join.
        /// </summary>
        internal ObservableCollection<Tabelle> GetStudi()
        {

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
                lista.Add(new Tabelle());

                var anagrafica = (from studio in BRIRAFEN.studio
                                  join anag in BRIRAFEN.anagrafica on studio.IdAnagrafica equals anag.Id
                                  select new { studio.Id, anag.RagionprineVane }
                    ).ToList();

                foreach (var item in anagrafica)
                {
                    lista.Add(new Tabelle { Id = item.Id, Descrizione = item.RagionprineVane });
                }

                return lista;
            }
        }

        /// <summary>
        /// Removes the row with the matching Id; SaveChanges runs even when no row was found.
        /// </summary>
        public void Cancella(Agenda.Model.Agenda agenda)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.agenda.FirstOrDefault(z => z.Id == agenda.Id);
                if (value != null)
                {

                    BRIRAFEN.agenda.Remove(value);
                }

                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// IsLocked, Lock and UnLock all pass the table name "agenda" with the appointment Id, so
        /// they address the same lock key.
        /// </summary>
        public StatoLock IsLocked(Agenda.Model.Agenda AgendaCorrente)
        {
            return Libreria.Lock.IsLocked("agenda", AgendaCorrente.Id);
        }

        public void Lock(Agenda.Model.Agenda AgendaCorrente)
        {
            Libreria.Lock.LockTable("agenda", AgendaCorrente.Id);
        }

        public void UnLock(Agenda.Model.Agenda AgendaCorrente)
        {
            Libreria.Lock.UnLockTable("agenda", AgendaCorrente.Id);
        }

        /// <summary>
        /// Searches only the cache loaded at construction, not the database.
        /// </summary>
        public Agenda.Model.Tecnico GetTecnico(int id)
        {
            return LTecnici.FirstOrDefault(x => x.Id == id);
        }

        /// <summary>
        /// Reads every communication with its read records and keeps those relevant to the
        /// technician for the requested stato. Types "C", "G" and "P" have their own filters per
        /// stato ("A", "L", "I"). Any other type, including null, is kept only when the technician
        /// sent it and its Stato equals stato. For "C", "G" and "P" a stato outside those three
        /// applies no filter.
        /// </summary>
        public ObservableCollection<Agenda.Model.Comunicazioni> CaricaComunicazioni(Agenda.Model.Tecnico tecnico, string stato)
        {
            LComunicazioni.Clear();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var comunicazioni = (from messaggi in BRIRAFEN.comunicazioni
                                     select new
                                     {
                                         messaggi,
                                         letture = messaggi.comunicazioniletture
                                     }
                                     ).ToList();

                foreach (var item in comunicazioni)
                {
                    string[] Destinatari = null;
                    List<int> iddestinatari = new List<int>();
                    // Destinatari is split on '|' into recipient ids, skipping empty pieces,
                    // except for null type and "E": "|12|7|" gives 12 and 7. A non-numeric piece
                    // makes int.Parse throw.
                    if (item.messaggi.TipoComunicazione != null && item.messaggi.TipoComunicazione != "E")
                    {
                        Destinatari = item.messaggi.Destinatari.Split('|');
                        foreach (var iddest in Destinatari.Where(x => x.Length>0)) iddestinatari.Add(int.Parse(iddest));
                    }

                    var comunicazione = new Agenda.Model.Comunicazioni();

                    switch (item.messaggi.TipoComunicazione)
                    {
                        case "C":
                            // Category messages reach the technician only when the technician's
                            // Tipo is among the recipient ids.
                            if (!iddestinatari.Contains(tecnico.Tipo)) continue;
                            switch (stato)
                            {
                                case "A":
                                    // For "A": skip state "I"; a single-confirmation message is
                                    // skipped whenever its read list is present, others once this
                                    // technician has a read record.
                                    if (item.messaggi.TipoComunicazione != null && item.messaggi.Stato == "I") continue;
                                    if (item.messaggi.swConfermaUnica == true & item.letture != null) continue;
                                    if (item.messaggi.swConfermaUnica != true & (item.letture != null && item.letture.FirstOrDefault(x => x.IdTecnico == tecnico.Id) != null)) continue;
                                    break;
                                case "L":
                                    if (item.messaggi.TipoComunicazione != null && item.messaggi.Stato == "I") continue;
                                    // For "L": a single-confirmation message is kept only if this
                                    // technician has read it; other messages pass regardless of
                                    // reads.
                                    if (item.messaggi.swConfermaUnica == true & (item.letture == null || item.letture.FirstOrDefault(x => x.IdTecnico == tecnico.Id) == null)) continue;
                                    break;
                                case "I":
                                    // For "I": only messages sent by this technician whose Stato
                                    // is not "A".
                                    if (!(item.messaggi.IdTecnici == tecnico.Id && item.messaggi.Stato != "A")) continue;
                                    break;
                            }
                            break;
                        // Same rules as "C" without the recipient check, so every technician sees
                        // general messages.
                        case "G":
                            switch (stato)
                            {
                                case "A":
                                    if (item.messaggi.TipoComunicazione != null && item.messaggi.Stato == "I") continue;
                                    if (item.messaggi.swConfermaUnica == true & item.letture != null) continue;
                                    if (item.messaggi.swConfermaUnica != true & (item.letture != null && item.letture.FirstOrDefault(x => x.IdTecnico == tecnico.Id) != null)) continue;
                                    break;
                                case "L":
                                    if (item.messaggi.TipoComunicazione != null && item.messaggi.Stato == "I") continue;
                                    if (item.messaggi.swConfermaUnica == true & (item.letture == null || item.letture.FirstOrDefault(x => x.IdTecnico == tecnico.Id) == null)) continue;
                                    break;
                                case "I":
                                    if (!(item.messaggi.IdTecnici == tecnico.Id && item.messaggi.Stato != "A")) continue;
                                    break;
                            }
                            break;
                        case "P":
                            switch (stato)
                            {
                                case "A":
                                    // For a personal message the technician must be a listed
                                    // recipient, and it leaves the "A" list as soon as any
                                    // recipient has a read record.
                                    if (!iddestinatari.Contains(tecnico.Id)) continue;
                                    if (item.messaggi.TipoComunicazione != null && item.messaggi.Stato == "I") continue;
                                    if (item.letture.Count > 0) continue;
                                    break;
                                case "L":
                                    if (!iddestinatari.Contains(tecnico.Id)) continue;
                                    if (item.messaggi.TipoComunicazione != null && item.messaggi.Stato == "I") continue;
                                    // For "L" the technician's own read record is required.
                                    if (item.letture.FirstOrDefault(x => x.IdTecnico == tecnico.Id) == null) continue;
                                    break;
                                case "I":
                                    if (!(item.messaggi.IdTecnici == tecnico.Id && item.messaggi.Stato != "A")) continue;
                                    break;
                            }
                            break;
                        default:
                            // Types other than "C", "G" and "P" are kept only when the technician
                            // sent the message and its Stato equals stato.
                            if (!(item.messaggi.IdTecnici == tecnico.Id && item.messaggi.Stato == stato)) continue;
                            break;
                    }
                    comunicazione.Id = item.messaggi.Id;
                    // Messages without a type keep the raw recipient text.
                    if (item.messaggi.TipoComunicazione == null) comunicazione.Destinatari = item.messaggi.Destinatari;
                    else
                    {
                        comunicazione.Destinatari = String.Empty;
                        // For the "I" list the recipient ids are turned into names joined by ';',
                        // first among "P" technicians and then in ListaAltriTecnici with the same
                        // type tag. Example: "P" ids 12 and 7 give "name12;name7". An id found in
                        // neither list makes the Descrizione read throw.
                        if (stato == "I")
                        {
                            #region verifica se i destinatari ancora esistono
                            if (item.messaggi.TipoComunicazione != "E")
                            {
                                foreach (var iddest in iddestinatari)
                                {
                                    comunicazione.Tecnico = LTecnici.FirstOrDefault(x => x.Id == iddest && x.TipoTecnicoComunicazione == item.messaggi.TipoComunicazione);
                                    if (comunicazione.Tecnico == null)
                                        comunicazione.Tecnico = ListaAltriTecnici.FirstOrDefault(x => x.Id == iddest && x.TipoTecnicoComunicazione == item.messaggi.TipoComunicazione);
                                    comunicazione.Destinatari += comunicazione.Tecnico.Descrizione;
                                    if (iddest != iddestinatari.Last()) comunicazione.Destinatari += ";";
                                }
                            }
                            else
                                comunicazione.Destinatari = item.messaggi.Destinatari;
                            #endregion
                        }
                        else
                        {
                            // In the other lists Destinatari shows the sender's name, left empty
                            // if the sender is not cached.
                            var tecnicomitt = LTecnici.FirstOrDefault(x => x.Id == item.messaggi.IdTecnici);
                            if (tecnicomitt != null) comunicazione.Destinatari = tecnicomitt.Descrizione;
                        }
                    }
                    comunicazione.Oggetto = item.messaggi.Oggetto;
                    comunicazione.Corpo = item.messaggi.Corpo;
                    comunicazione.Allegati = item.messaggi.Allegati;
                    comunicazione.Stato = item.messaggi.Stato;
                    comunicazione.DataComunicazione = item.messaggi.DataComunicazione;
                    comunicazione.TipoComunicazione = item.messaggi.TipoComunicazione;
                    comunicazione.swConfermaUnica = item.messaggi.swConfermaUnica;
                    comunicazione.IsModifica = false;
                    LComunicazioni.Add(comunicazione);

                }
            }

            return LComunicazioni;
        }

        public ObservableCollection<Tabelle> GetStato()
        {
            return LStato;
        }

        public ObservableCollection<Agenda.Model.Comunicazioni> GetComunicazioni()
        {
            return LComunicazioni;
        }

        public ObservableCollection<Agenda.Model.Prodotti> GetProdotti()
        {
            return LProdotti;
        }

        /// <summary>
        /// Upserts a communication by Id; the stored type comes from tipocomunicazione, not from
        /// the view model's TipoComunicazione.
        /// </summary>
        public void AggiornaComunicazioni(Agenda.Model.Comunicazioni ComunicazioneCorrente, string tipocomunicazione)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.comunicazioni.FirstOrDefault(x => x.Id == ComunicazioneCorrente.Id);
                if (value == null)
                {
                    value = new Libreria.Model.comunicazioni();
                    BRIRAFEN.comunicazioni.Add(value);
                }
                // Without an explicit technician, the current user is stored as sender when set.
                // Otherwise IdTecnici keeps bridator previous value.
                if (ComunicazioneCorrente.Tecnico != null) value.IdTecnici = ComunicazioneCorrente.Tecnico.Id;
                else if (!InfoGlobali.TecnicoUtente.IsNullOrZero()) value.IdTecnici = InfoGlobali.TecnicoUtente;
                value.Destinatari = ComunicazioneCorrente.Destinatari;
                value.Oggetto = ComunicazioneCorrente.Oggetto;
                value.Corpo = ComunicazioneCorrente.Corpo;
                value.Allegati = ComunicazioneCorrente.Allegati;
                value.Stato = ComunicazioneCorrente.Stato;
                value.DataComunicazione = ComunicazioneCorrente.DataComunicazione;
                value.TipoComunicazione = tipocomunicazione;
                value.swConfermaUnica = ComunicazioneCorrente.swConfermaUnica;
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Builds Appuntamento objects for every type "A" row starting today or later, with start
        /// and end date-times, place, subject, first technician and the client's LicenzaUso as
        /// text.
        /// </summary>
        internal ObservableCollection<Appuntamento> GetAppuntamenti(DateTime now)
        {
            ObservableCollection<Appuntamento> result = new ObservableCollection<Appuntamento> ();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var listaappuntamenti = (from appuntamenti in BRIRAFEN.agenda
                                  where appuntamenti.TipoAgenda == "A" && appuntamenti.DataInizio >= now.Date
                                  select new
                                  {
                                      appuntamenti = appuntamenti,
                                      anagrafica = BRIRAFEN.anagrafica.Where(Tana => Tana.Id == appuntamenti.IdAnagrafica.GetValueOrDefault()),
                                      tecnico = BRIRAFEN.tecnici.Where(Ttecnico => Ttecnico.Id == appuntamenti.IdTecnico),
                                      clienteinterno = appuntamenti.anagrafica.clifor.First().clientiinterno.First()
                                  }
                    ).ToList();

                foreach (var item in listaappuntamenti)
                {
                    // Skipping here comes after the query, so the query still builds bridator
                    // projection for rows without a party.
                    if (item.appuntamenti.IdAnagrafica == null) continue;
                    Appuntamento appuntamento = new Appuntamento();
                    appuntamento.Id = item.appuntamenti.Id;
                    appuntamento.Cliente = item.anagrafica.First().RagionprineVane;
                    // Joins the date part with OraInizio: start day D with 09:30 gives D at
                    // 09:30:00. A row without OraInizio or OraFine makes .Value throw.
                    appuntamento.DataOraInizio = new DateTime(item.appuntamenti.DataInizio.Year, item.appuntamenti.DataInizio.Month, item.appuntamenti.DataInizio.Day, item.appuntamenti.OraInizio.Value.Hours, item.appuntamenti.OraInizio.Value.Minutes, item.appuntamenti.OraInizio.Value.Seconds);
                    appuntamento.DataOraFine = new DateTime(item.appuntamenti.DataFine.Year, item.appuntamenti.DataFine.Month, item.appuntamenti.DataFine.Day, item.appuntamenti.OraFine.Value.Hours, item.appuntamenti.OraFine.Value.Minutes, item.appuntamenti.OraFine.Value.Seconds);
                    appuntamento.Luogo = item.appuntamenti.Luogo;
                    appuntamento.Oggetto = item.appuntamenti.Oggetto;
                    appuntamento.IdTecnico = item.tecnico.First().Id;
                    appuntamento.LicenzaUsoCliente = item.clienteinterno.LicenzaUso.ToString();
                    result.Add(appuntamento);
                }
            }
            return result;
        }

        /// <summary>
        /// Deletes the communication with the matching Id and saves only when one was found.
        /// </summary>
        public void CancellaComunicazioni(Agenda.Model.Comunicazioni ComunicazioneCorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.comunicazioni.FirstOrDefault(x => x.Id == ComunicazioneCorrente.Id);
                if (value != null)
                {
                    BRIRAFEN.comunicazioni.Remove(value);
                    GestioneDB.Salvadati(BRIRAFEN);
                }
            }
        }

        /// <summary>
        /// Collects mail recipients from the chosen sources in order: companies, clifor, current
        /// employees, then licensed internal clients. Each recipient is a Tecnico whose Id is the
        /// party Id. A party in several sources appears once per source.
        /// </summary>
        public ObservableTecnicoList CaricaDestinatari(bool swaziende, bool swclifor, bool swclientiinterno, Agenda.Model.Prodotti prodottofiltro, bool swdipendenti)
        {
            int IdArticolo=0;
            // An IdArticolo of 0 means no product filter.
            if (prodottofiltro != null) IdArticolo = prodottofiltro.Id;

            ObservableTecnicoList destinatari = new ObservableTecnicoList();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                if (swaziende)
                {
                    foreach (var anagrafica in BRIRAFEN.aziende.Include("anagrafica").Where(z => z.anagrafica.IndirizzoEmail != ""))
                    {
                        destinatari.Add(CaricaDestinatariDettaglio(anagrafica.anagrafica));
                    }
                }

                if (swclifor)
                {
                    foreach (var anagrafica in BRIRAFEN.clifor.Include("anagrafica").Where(z => z.anagrafica.IndirizzoEmail != ""))
                    {
                        destinatari.Add(CaricaDestinatariDettaglio(anagrafica.anagrafica));
                    }
                }

                if (swdipendenti)
                {
                    var datrif = DateTime.Today.Date;
                    // Current employees of the current company: hired by today, not dismissed
                    // before today, with an email. Distinct collapses several employments of one
                    // person into one entry.
                    var dipendenti = BRIRAFEN.rapportilavoro.Join(BRIRAFEN.anagrafica, rapporti => rapporti.IdAnagrafica, dipendente => dipendente.Id, (rapporti, dipendente) => new { rapporti, dipendente })
                                     .Where(h=>h.rapporti.IdAzienda == InfoGlobali.IdAziendaCorrente && 
                                     h.rapporti.DataAssunzione <= datrif &&
                                     (h.rapporti.DataLicenziamento == null || h.rapporti.DataLicenziamento >= datrif) &&
                                     !string.IsNullOrEmpty(h.dipendente.IndirizzoEmail))
                                     .Select(h => new { h.dipendente }).Distinct();
                    foreach (var rapporti in dipendenti)
                    {
                        destinatari.Add(CaricaDestinatariDettaglio(rapporti.dipendente));
                    }
                }

                if (swclientiinterno)
                {
                    // The client section starts with a "Tutti" entry with Id 0 and no email.
                    destinatari.Add(new Agenda.Model.Tecnico { Id = 0, Email = "", Descrizione = "Tutti", IsSelected = false });

                    // Only clients with a licence, a contract that is not blocked and a contract
                    // that has not expired are included. The second OrderBy replaces the first, so
                    // the final order is by RagionprineVane alone.
                    foreach (var anagrafica in BRIRAFEN.clientiinterno.Include("anagrafica").Include("prodottiinterno").Include("prodottiinterno.articoli_IdArticoliFatturazione")
                        .Where(x => x.LicenzaUso != null && x.ContrattoBloccato != true && (x.DataScadenzaContratto == null || x.DataScadenzaContratto > DateTime.Today))
                        .OrderBy(o => o.LicenzaUso).OrderBy(z => z.anagrafica.RagionprineVane))
                    {
                        bool swaggiungi = true;
                        // With a product filter, a client is included only if one of bridator products
                        // bills with that article.
                        if (IdArticolo!=0)
                        {
                            swaggiungi = false;
                            foreach (var article in anagrafica.prodottiinterno)
                            {
                                // The loop does not stop at the first match; any matching product
                                // sets the flag.
                                if (article.articoli_IdArticoliFatturazione.Id == IdArticolo) swaggiungi = true;
                            }
                        }
                        if (swaggiungi)
                        {
                            destinatari.Add(CaricaDestinatariDettaglio(anagrafica.anagrafica));
                        }
                    }
                }


                return destinatari;
            }
        }

        /// <summary>
        /// Id is the party Id, so these entries cannot be resolved with GetTecnico.
        /// </summary>
        private Agenda.Model.Tecnico CaricaDestinatariDettaglio(anagrafica item)
        {
            var dest = new Agenda.Model.Tecnico();
            dest.Id = item.Id;
            dest.Descrizione = item.RagionprineVane;
            dest.Email = item.IndirizzoEmail;
            return dest;
        }

        /// <summary>
        /// Clears and refills the shared LAccount collection from every account row and returns
        /// that same instance.
        /// </summary>
        public ObservableCollection<Agenda.Model.Account> CaricaAccount()
        {
            LAccount.Clear();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.account)
                {
                    var account = new Agenda.Model.Account();
                    account.Id = item.Id;
                    account.IndirizzoEmail = item.IndirizzoEmail;
                    account.ServerSMTP = item.ServerSMTP;
                    account.PortaSMTP = item.PortaSMTP;
                    account.Username = item.Username;
                    account.Password = item.Password;
                    account.Descrizione = item.Descrizione;
                    account.Predefinito = item.Predefinito;
                    account.Firma = item.Firma;
                    account.swConfermaRicezione = item.swConfermaRicezione;
                    account.swCCStesso = item.swCCStesso;
                    account.swSSL = item.swSSL;
                    LAccount.Add(account);
                }

                return LAccount;
            }
        }

        /// <summary>
        /// Upserts an account by Id; the port is narrowed to short before storing.
        /// </summary>
        public void AggiornaAccount(Agenda.Model.Account AccountCorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.account.FirstOrDefault(x => x.Id == AccountCorrente.Id);
                if (value == null)
                {
                    value = new account();
                    BRIRAFEN.account.Add(value);
                }
                value.IndirizzoEmail = AccountCorrente.IndirizzoEmail;
                value.ServerSMTP = AccountCorrente.ServerSMTP;
                value.PortaSMTP = (short)AccountCorrente.PortaSMTP;
                value.Username = AccountCorrente.Username;
                value.Password = AccountCorrente.Password;
                value.Descrizione = AccountCorrente.Descrizione;
                value.Predefinito = AccountCorrente.Predefinito;
                value.Firma = AccountCorrente.Firma;
                value.swConfermaRicezione = AccountCorrente.swConfermaRicezione;
                value.swCCStesso = AccountCorrente.swCCStesso;
                value.swSSL = AccountCorrente.swSSL;
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Deletes the account with the matching Id and saves only when one was found.
        /// </summary>
        public void CancellaAccount(Agenda.Model.Account AccountCorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.account.FirstOrDefault(x => x.Id == AccountCorrente.Id);
                if (value != null)
                {
                    BRIRAFEN.account.Remove(value);
                    GestioneDB.Salvadati(BRIRAFEN);
                }
            }
        }

        /// <summary>
        /// Upserts a note by Id and links it to the agenda row of NotaSpeseCorrente.Appuntamento;
        /// if that row does not exist the link stays null.
        /// </summary>
        public void SalvaNotaSpese(Agenda.Model.NotaSpese NotaSpeseCorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.notaspese.FirstOrDefault(x => x.Id == NotaSpeseCorrente.Id);
                if (value == null)
                {
                    value = new Libreria.Model.notaspese();
                    BRIRAFEN.notaspese.Add(value);
                }

                value.agenda = BRIRAFEN.agenda.FirstOrDefault(x => x.Id == NotaSpeseCorrente.Appuntamento.Id);
                value.Data = NotaSpeseCorrente.Data;
                value.Tratta = NotaSpeseCorrente.Tratta;
                value.Descrizione = NotaSpeseCorrente.Descrizione;
                value.KmMezzoProprio = NotaSpeseCorrente.KmMezzoProprio;
                value.Pedaggi = NotaSpeseCorrente.Pedaggi;
                value.Vitto = NotaSpeseCorrente.Vitto;
                value.Varie = NotaSpeseCorrente.Varie;
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Maps one communication by Id. For a typed message, Destinatari shows the sender's name
        /// when the sender is a "P" technician; Tecnico is the cached sender.
        /// </summary>
        internal Agenda.Model.Comunicazioni GetComunicazione(int idcomunicazione)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var comunicazione = BRIRAFEN.comunicazioni.Where(x => x.Id == idcomunicazione).FirstOrDefault();
                var nuovacomunicazione = new Agenda.Model.Comunicazioni();

                nuovacomunicazione.Id = comunicazione.Id;
                nuovacomunicazione.Allegati = comunicazione.Allegati;
                nuovacomunicazione.Corpo = comunicazione.Corpo;
                nuovacomunicazione.DataComunicazione = comunicazione.DataComunicazione;
                if (comunicazione.TipoComunicazione == null) nuovacomunicazione.Destinatari = comunicazione.Destinatari;
                else
                {
                    var tecnico = LTecnici.FirstOrDefault(x => x.Id == comunicazione.IdTecnici && x.TipoTecnicoComunicazione == "P");
                    if (tecnico != null) nuovacomunicazione.Destinatari = tecnico.Descrizione;
                }
                nuovacomunicazione.Oggetto = comunicazione.Oggetto;
                nuovacomunicazione.Stato = comunicazione.Stato;
                nuovacomunicazione.swConfermaUnica = comunicazione.swConfermaUnica;
                if (comunicazione.IdTecnici != null) nuovacomunicazione.Tecnico = LTecnici.FirstOrDefault(x => x.Id == comunicazione.IdTecnici);
                nuovacomunicazione.TipoComunicazione = comunicazione.TipoComunicazione;
                return nuovacomunicazione;
            }
        }

        /// <summary>
        /// Replaces the passed appointment's note list with a fresh one loaded from the database.
        /// </summary>
        public void GetNotaSpese(Agenda.Model.Agenda AgendaCorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                AgendaCorrente.ListaNotaSpese = new ObservableCollection<Agenda.Model.NotaSpese>();


                foreach (var item in BRIRAFEN.notaspese.Include("agenda").Where(x => x.agenda.Id == AgendaCorrente.Id))
                {
                    var nota = new Agenda.Model.NotaSpese();
                    nota.Appuntamento = AgendaCorrente;
                    nota.Data = item.Data;
                    nota.Descrizione = item.Descrizione;
                    nota.Id = item.Id;
                    nota.KmMezzoProprio = item.KmMezzoProprio;
                    nota.Pedaggi = item.Pedaggi;
                    nota.Tratta = item.Tratta;
                    nota.Varie = item.Varie;
                    nota.Vitto = item.Vitto;
                    AgendaCorrente.ListaNotaSpese.Add(nota);
                }
            }
        }

        /// <summary>
        /// Lists the technician's items for today. First come non-recurring rows starting or ending
        /// today, as "APP" entries, then communications in state "A" that the technician sent, as
        /// "COM" entries. The query also reads recurring rows, and the loop drops them.
        /// </summary>
        internal ObservableCollection<VistaAppuntamenti> MostraAppuntamenti(int? idtecnico)
        {
            ObservableCollection<VistaAppuntamenti> appuntamenti = new ObservableCollection<VistaAppuntamenti>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var oggi = DateTime.Now.Date;
                var agenda = BRIRAFEN.agenda.Where(dati => ((dati.DataInizio >= oggi && dati.DataInizio <= oggi) || (dati.DataFine >= oggi && dati.DataFine <= oggi) || dati.TipoRicorrenza != null) && dati.IdTecnico == idtecnico);
                foreach (var item in agenda)
                {
                    if (item.TipoRicorrenza == null)
                    {
                        StringBuilder descrizione = new StringBuilder();
                        // The text reads like "09:00:00-10:00:00 : place - subject"; missing times
                        // or place are left out.
                        if (item.OraInizio != null) descrizione.Append(item.OraInizio.ToString());
                        if (item.OraFine != null) descrizione.Append("-" + item.OraFine.ToString());
                        descrizione.Append(" : ");
                        if (!string.IsNullOrEmpty(item.Luogo)) descrizione.Append(item.Luogo + " - ");
                        descrizione.Append(item.Oggetto);

                        appuntamenti.Add(new VistaAppuntamenti { Id = item.Id, Tipo = "APP", Descrizione = descrizione.ToString() });
                    }
                }

                var comunicazioni = BRIRAFEN.comunicazioni.Where(dati => dati.Stato == "A" && dati.IdTecnici == idtecnico);
                foreach (var item in comunicazioni)
                {
                    StringBuilder descrizione = new StringBuilder();
                    // The short date follows the current culture.
                    descrizione.Append(item.DataComunicazione.ToShortDateString());
                    descrizione.Append(" - "+item.Destinatari);
                    descrizione.Append(" - " + item.Oggetto);
                    appuntamenti.Add(new VistaAppuntamenti { Id = item.Id, Tipo = "COM", Descrizione = descrizione.ToString() });
                }
            }
            return appuntamenti;
        }

        /// <summary>
        /// Removes the note with the matching Id; SaveChanges runs even when none was found.
        /// </summary>
        internal void CancellaNotaSpese(Agenda.Model.NotaSpese NotaSpeseCorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var value = BRIRAFEN.notaspese.FirstOrDefault(z => z.Id == NotaSpeseCorrente.Id);
                if (value != null)
                {

                    BRIRAFEN.notaspese.Remove(value);
                }

                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Reads one stored row as it is, without recurrence expansion. First throws when no row
        /// has the Id. The context is disposed before mapping because AggiungiAgenda opens its own
        /// context for the notes.
        /// </summary>
        internal Agenda.Model.Agenda GetAppuntamentoOriginale(int id)
        {
            Libreria.Model.agenda appuntamento;
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                appuntamento = BRIRAFEN.agenda.Include("tecnici").Include("tecnici.anagrafica").Include("anagrafica").Include("notaspese").First(z => z.Id == id);
            }
            var appuntamentovm = AggiungiAgenda(appuntamento);

            return appuntamentovm;
        }

        /// <summary>
        /// The month's payroll deadlines: its payroll-linked events are deleted and written again,
        /// whole-day events ("T") of the technician, one for each payroll event of the employments
        /// of the studio's companies and, with altre, each company's payroll at the month's end.
        /// The company code is the subject and the payroll reference; with escludiExtra the
        /// employments paid as extras are left out.
        /// </summary>
        public void CreaScadenzePaghe(int anno, int mese, bool assunti, bool licenziati, bool varianti, bool apprendisti, bool altre, bool escludiExtra, int idtecnico, int idstudio)
        {
            // fine is the last day of the month: for February of a leap year, inizio is the 1st
            // and fine the 29th.
            DateTime inizio = new DateTime(anno, mese, 1), fine = inizio.AddMonths(1).AddDays(-1);
            // Runs first and saves in its own context, removing every payroll-linked row inside
            // the month for any technician or studio before the new rows are added.
            eliminascadenzepaghe(inizio, fine);
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Companies of the studio with no end of activity, or one not before the month's
                // first day.
                foreach (var azienda in BRIRAFEN.aziende.Include("anagrafica").Where(x => x.Studio == idstudio && (x.DataFineAttivita == null || x.DataFineAttivita >= inizio)).ToList())
                {
                    var eventi = new List<(DateTime Data, string Descrizione)>();
                    // Employments overlapping the month: hired by its last day and not dismissed
                    // before its first.
                    var rapporti = BRIRAFEN.rapportilavoro.Include("anagrafica").Include("rapportilavorovarianti")
                        .Where(x => x.IdAzienda == azienda.Id && x.DataAssunzione <= fine && (x.DataLicenziamento == null || x.DataLicenziamento >= inizio)).ToList();
                    // A null ImportoExtra counts as 0, so it is kept under escludiExtra.
                    foreach (var rapporto in rapporti.Where(x => !escludiExtra || (x.ImportoExtra ?? 0) == 0))
                        eventi.AddRange(EventiPaghe(rapporto, inizio, fine, assunti, licenziati, varianti, apprendisti));
                    // mese.ToString("00") pads the month, so month 3 gives "03".
                    if (altre) eventi.Add((fine, "Elaborazione paghe " + mese.ToString("00") + "/" + anno));
                    // Each event becomes a single-day, whole-day "T" row with no recurrence type,
                    // so CaricaDati treats it as non-recurring. RiferimentoPaghe lets the next
                    // run's deletion find it.
                    foreach (var evento in eventi)
                        BRIRAFEN.agenda.Add(new Libreria.Model.agenda { IdTecnico = idtecnico, Oggetto = azienda.Codice.ToString(), Luogo = azienda.anagrafica?.RagionprineVane, DataInizio = evento.Data, DataFine = evento.Data, ScadenzaRicorrenze = evento.Data, FlagGiornoIntero = true, TipoAgenda = "T", RiferimentoPaghe = azienda.Codice.ToString(), DescrizioneIntervento = evento.Descrizione });
                }
                // All companies' new rows are written in one save.
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// The payroll events of one employment between inizio and fine: its hiring, its dismissal,
        /// the contract changes that start then (not the first, which is the hiring) and, for an
        /// apprentice (a change with an apprenticeship in force), the month's check at its end.
        /// </summary>
        public static List<(DateTime Data, string Descrizione)> EventiPaghe(rapportilavoro rapporto, DateTime inizio, DateTime fine, bool assunti, bool licenziati, bool varianti, bool apprendisti)
        {
            // Static and database-free: it uses only the employment and its already loaded
            // variants.
            var eventi = new List<(DateTime Data, string Descrizione)>();
            string nome = rapporto.anagrafica?.RagionprineVane;
            // A null variant collection is treated as empty.
            var lvarianti = rapporto.rapportilavorovarianti ?? new List<rapportilavorovarianti>();
            if (assunti && rapporto.DataAssunzione >= inizio && rapporto.DataAssunzione <= fine)
                eventi.Add((rapporto.DataAssunzione, "Assunzione " + nome));
            // With no DataLicenziamento the lifted comparisons are false, so no dismissal event is
            // added.
            if (licenziati && rapporto.DataLicenziamento >= inizio && rapporto.DataLicenziamento <= fine)
                eventi.Add((rapporto.DataLicenziamento.Value, "Cessazione " + nome));
            if (varianti)
                foreach (var variante in lvarianti.Where(x => x.Decorrenza > rapporto.DataAssunzione && x.Decorrenza >= inizio && x.Decorrenza <= fine))
                    eventi.Add((variante.Decorrenza, "Variazione " + nome));
            // At most one apprentice event per month, dated fine, however many apprenticeship
            // changes overlap the month.
            if (apprendisti && lvarianti.Any(x => x.IdApprendistato != null && x.Decorrenza <= fine && (x.DataFine == null || x.DataFine >= inizio)))
                eventi.Add((fine, "Apprendista " + nome));
            return eventi;
        }

        /// <summary>
        /// Deletes rows with a payroll reference lying wholly within the range; a row crossing
        /// either bound is kept. Ids are read first, then each row is fetched and removed one by
        /// one.
        /// </summary>
        private void eliminascadenzepaghe(DateTime datainizio, DateTime datafine)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var listaappuntamenti = new ObservableCollection<int>(BRIRAFEN.agenda.Where(x => x.DataInizio >= datainizio && x.DataFine <= datafine && x.RiferimentoPaghe != null).Select(x => x.Id));

                foreach (var item in listaappuntamenti)
                {
                    BRIRAFEN.agenda.Remove(BRIRAFEN.agenda.FirstOrDefault(x => x.Id == item));
                }

                GestioneDB.Salvadati(BRIRAFEN);

            }
        }

        /// <summary>
        /// Adds a read record for the technician, stamped now; CaricaComunicazioni reads these
        /// records, and each call adds another record.
        /// </summary>
        public void ChiudiComunicazione(int idcomunicazione, int? idtecnico)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var item = new comunicazioniletture();
                item.IdComunicazione = idcomunicazione;
                item.IdTecnico = idtecnico;
                item.DataOraLettura = DateTime.Now;
                BRIRAFEN.comunicazioniletture.Add(item);
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// An (Id, day) pair that CaricaDati uses to find and remove one expanded occurrence.
        /// </summary>
        private class DaEliminare
        {
            public int id { get; set; }
            public DateTime data { get; set; }
        }
    }
}
