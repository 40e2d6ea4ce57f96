/*
 * Loads the data behind a log viewer: a cached user list, a list of workstations, and four
 * filtered log lists covering operations, program and function accesses, scheduler runs, and
 * reservation closures and reopenings. Users, workstations and access logs come from
 * LibreriaSystemContext; the other logs come from LibreriaDBContext. Each log method reads its
 * table, tests every row in memory against the optional filters, copies the rows that pass into
 * model objects and returns them newest first. Workstations and access logs are limited to the
 * licence in InfoGlobali.LicenzaUso. The constructor queries the database, so creating the
 * provider already needs a working connection.
 */
using Libreria;
using Libreria.DataContext;
using LogOperazioni.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace LogOperazioni.DataAccess
{
    /// <summary>
    /// Opens a new database context for each call and disposes it before returning, so it keeps no
    /// connection between calls.
    /// </summary>
    public class LogOperazioniProvider
    {
        /// <summary>
        /// Filled once by the constructor and never reloaded, so users added to the database later
        /// appear only after a new provider is created.
        /// </summary>
        private ObservableCollection<Utenti> listautenti;

        public LogOperazioniProvider()
        {
            listautenti = new ObservableCollection<Utenti>();
            // The blank first entry gives a selectable "no user" choice; an empty UtenteFiltro
            // passed to the log methods turns the user filter off.
            listautenti.Add(new Utenti() { Codice = "", Descrizione = "" });
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                foreach (Libreria.Model.utenti x in db.utenti)
                {
                    listautenti.Add(new Utenti() { Codice = x.Codice, Descrizione = x.Descrizione });
                }
            }
        }

        /// <summary>
        /// Returns the cached instance itself, not a copy, so any caller that changes it changes
        /// the list every other caller sees.
        /// </summary>
        internal ObservableCollection<Utenti> CaricaUtenti()
        {
            return listautenti;
        }

        /// <summary>
        /// Reads the whole logoperazioni table and filters it client-side; a row is kept only if it
        /// passes every filter that is set, and empty strings or unset dates disable their filter.
        /// </summary>
        internal ObservableCollection<Logoperazioni> CaricaLog(string UtenteFiltro, DateTime? DataInizioFiltro, DateTime? DataFineFiltro, string TipoFiltro)
        {
            var ListLogs = new ObservableCollection<Logoperazioni>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.logoperazioni item in db.logoperazioni)
                {
                    bool verificapassata = true;
                    // The user match is exact and case-sensitive, unlike the table filter below.
                    if (!String.IsNullOrEmpty(UtenteFiltro))
                        if (item.Utente != UtenteFiltro)
                            verificapassata = false;
                    if (!String.IsNullOrEmpty(TipoFiltro))
                        if (item.Tabella.ToLower() != TipoFiltro.ToLower())
                            verificapassata = false;
                    // Only the date part of DataOra is compared, so a record at 18:30 on the end
                    // day still passes when DataFineFiltro is midnight of that day. If a filter
                    // value carried a time, such as 10:00 on the start day, that day's records
                    // would fail, because their midnight date is earlier than 10:00.
                    if (!FunzioniNumeriche.IsNullOrZero(DataInizioFiltro))
                        if (item.DataOra.Date < DataInizioFiltro)
                            verificapassata = false;
                    if (!FunzioniNumeriche.IsNullOrZero(DataFineFiltro))
                        if (item.DataOra.Date > DataFineFiltro)
                            verificapassata = false;

                    if (verificapassata)
                    {
                        Logoperazioni elem = new Logoperazioni();
                        // GestioneDB.CopiaProprieta fills the new model object from the entity,
                        // which keeps the returned rows separate from the context that is disposed
                        // at the end of the using block.
                        GestioneDB.CopiaProprieta(item, elem);
                        ListLogs.Add(elem);
                    }
                }
            }
            // Sorted after filtering so the newest records come first; the result is a new
            // collection, not ListLogs.
            var sortedList = new ObservableCollection<Logoperazioni>(ListLogs.OrderByDescending(o => o.DataOra));
            return sortedList;
        }

        /// <summary>
        /// Lists the access Ids registered for the current licence, with a blank entry at index 0
        /// that means no workstation filter in CaricaLogAccessi.
        /// </summary>
        internal ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetPostazioni()
        {
            // --- recupera postazioni --- 
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            var returnlist = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                foreach (var x in db.accessi.Where(x => x.LicenzaUso == LicenzaUso))
                {
                    returnlist.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = x.Id });
                }
            }
            // Inserted after the loop so the blank choice comes first no matter how many
            // workstations are found.
            returnlist.Insert(0, new Libreria.GestioneTabelle.Tabelle() { Codice = "" });
            return returnlist;
        }

        /// <summary>
        /// Same filtering pattern as CaricaLog, but only for rows of the current licence, with the
        /// licence check done in the query, and with the raw access row turned into a Logoperazioni
        /// for display.
        /// </summary>
        internal ObservableCollection<Logoperazioni> CaricaLogAccessi(string UtenteFiltro, DateTime? DataInizioFiltro, DateTime? DataFineFiltro, string TipoAccessoFiltro, string PostazioneFiltro)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            var ListLogs = new ObservableCollection<Logoperazioni>();
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                // Include loads the related program with each row, so reading
                // programmi.NomeAssembly later needs no separate load after the context is
                // disposed.
                foreach (var item in db.logaccessi.Include("programmi").Where(x => x.LicenzaUso == LicenzaUso))
                {
                    bool verificapassata = true;
                    if (!String.IsNullOrEmpty(UtenteFiltro))
                        if (item.CodiceUtente != UtenteFiltro)
                            verificapassata = false;
                    // The type filter compares the stored operation code, such as "AP", not the
                    // readable label set below, ignoring case, so "ap" matches but "Apertura
                    // programma" does not.
                    if (!String.IsNullOrEmpty(TipoAccessoFiltro))
                        if (item.TipoOperazione.ToLower() != TipoAccessoFiltro.ToLower())
                            verificapassata = false;
                    if (!FunzioniNumeriche.IsNullOrZero(DataInizioFiltro))
                        if (item.DataOperazione.Date < DataInizioFiltro)
                            verificapassata = false;
                    if (!FunzioniNumeriche.IsNullOrZero(DataFineFiltro))
                        if (item.DataOperazione.Date > DataFineFiltro)
                            verificapassata = false;
                    // PostazioneFiltro is compared with IdAccessi ignoring case, matching the
                    // Codice values returned by GetPostazioni.
                    if (!String.IsNullOrEmpty(PostazioneFiltro))
                        if (item.IdAccessi.ToLower() != PostazioneFiltro.ToLower())
                            verificapassata = false;

                    if (verificapassata)
                    {
                        Logoperazioni elem = new Logoperazioni();
                        elem.Utente = item.CodiceUtente;
                        elem.DataOra = item.DataOperazione;
                        // Turns each known operation code into a label; any other code leaves
                        // Tabella at whatever a new Logoperazioni holds.
                        switch (item.TipoOperazione)
                        {
                            case "AP":
                                elem.Tabella = "Apertura programma"; //la faccio diventare nel testo che sarà visibile nella lista
                                break;
                            case "CP":
                                elem.Tabella = "Chiusura programma";
                                break;
                            case "AF":
                                elem.Tabella = "Apertura funzione";
                                break;
                            case "CF":
                                elem.Tabella = "Chiusura funzione";
                                break;
                            case "AI":
                                elem.Tabella = "Richiamo interno";
                                break;
                        }
                        elem.Descrizione = item.IdAccessi; //la id della postazione
                        // The program (its assembly name) is read only when IdProgramma is set; without a
                        // program the Funzione column stays empty.
                        if (item.IdProgramma.HasValue)
                        {
                            elem.Funzione = item.programmi.NomeAssembly;
                        }
                        ListLogs.Add(elem);
                    }
                }
            }
            var sortedList = new ObservableCollection<Logoperazioni>(ListLogs.OrderByDescending(o => o.DataOra));
            return sortedList;
        }

        /// <summary>
        /// Filters scheduler log rows by type, ignoring case, and by date only; unlike the other
        /// logs there is no user filter.
        /// </summary>
        internal ObservableCollection<Logscheduler> CaricaScheduler(DateTime? datainiziofiltro, DateTime? datafinefiltro, string tipofiltro)
        {
            var ListLogs = new ObservableCollection<Logscheduler>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.logscheduler item in db.logscheduler)
                {
                    bool verificapassata = true;
                    if (!String.IsNullOrEmpty(tipofiltro))
                        if (item.Tipo.ToLower() != tipofiltro.ToLower())
                            verificapassata = false;
                    if (!FunzioniNumeriche.IsNullOrZero(datainiziofiltro))
                        if (item.DataOra.Date < datainiziofiltro)
                            verificapassata = false;
                    if (!FunzioniNumeriche.IsNullOrZero(datafinefiltro))
                        if (item.DataOra.Date > datafinefiltro)
                            verificapassata = false;

                    if (verificapassata)
                    {
                        Logscheduler elem = new Logscheduler();
                        GestioneDB.CopiaProprieta(item, elem);
                        ListLogs.Add(elem);
                    }
                }
            }
            var sortedList = new ObservableCollection<Logscheduler>(ListLogs.OrderByDescending(o => o.DataOra));
            return sortedList;
        }

        /// <summary>
        /// Lists reservation history rows whose reservation has Stato "CC", with the resource code
        /// resolved from its id, filtered by user, date and resource.
        /// </summary>
        internal ObservableCollection<Logchiusureriaperture> CaricaChiusureRiaperture(DateTime? DataInizioFiltro, DateTime? DataFineFiltro, string UtenteFiltro, string RisorsaFiltro)
        {
            var ListLogs = new ObservableCollection<Logchiusureriaperture>();
            List<Libreria.Model.risorse> risorse;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // All resources are loaded once before the loop so each record looks up bridator
                // resource code in memory instead of with a query per row.
                risorse = db.risorse.ToList();
                // The query is deferred and runs only when the foreach enumerates it, which is why
                // the loop stays inside the using block that owns db.
                var template = from Tstor in db.storicoprenotazioni.Where(Tstor => Tstor.prenotazioni.Stato == "CC")
                               select new
                               {
                                   // DataOra is taken from DataModifica, so the date filters and
                                   // the final sort use the time the history row was changed, not
                                   // the reservation period.
                                   DataOra = Tstor.DataModifica,
                                   Utente = Tstor.Utente,
                                   Tipo = Tstor.Annotazioni,
                                   IdRisorsa = Tstor.IdRisorsaChiusuraRiapertura,
                                   DataInizio = (DateTime)Tstor.DataInizio,
                                   DataFine = (DateTime)Tstor.Datafine
                               };
                foreach (var item in template)
                {
                    bool verificapassata = true;
                    if (!String.IsNullOrEmpty(UtenteFiltro))
                        if (item.Utente != UtenteFiltro)
                            verificapassata = false;
                    if (!FunzioniNumeriche.IsNullOrZero(DataInizioFiltro))
                        if (item.DataOra.Date < DataInizioFiltro)
                            verificapassata = false;
                    if (!FunzioniNumeriche.IsNullOrZero(DataFineFiltro))
                        if (item.DataOra.Date > DataFineFiltro)
                            verificapassata = false;
                    // The code stays empty when IdRisorsa is null or matches no loaded resource;
                    // with RisorsaFiltro set, such rows are then always rejected.
                    string nomerisorsa = string.Empty;
                    if (item.IdRisorsa != null)
                    {
                        var res = risorse.FirstOrDefault(x => x.Id == item.IdRisorsa);
                        if (res != null)
                            nomerisorsa = res.Codice;
                    }
                    // The resource filter compares the resource code, not bridator id, ignoring case.
                    if (!String.IsNullOrEmpty(RisorsaFiltro))
                        if (nomerisorsa.ToUpper() != RisorsaFiltro.ToUpper())
                            verificapassata = false;
                    if (verificapassata)
                    {
                        Logchiusureriaperture elem = new Logchiusureriaperture();
                        // After the generic copy, the period dates and the resolved resource code
                        // are set explicitly, so Risorsa holds the code and not IdRisorsa.
                        GestioneDB.CopiaProprieta(item, elem);
                        elem.DataInizio = item.DataInizio;
                        elem.DataFine = item.DataFine;
                        elem.Risorsa = nomerisorsa;
                        ListLogs.Add(elem);
                    }
                }
            }
            // Newest change first, the same ordering the other log methods use.
            var sortedList = new ObservableCollection<Logchiusureriaperture>(ListLogs.OrderByDescending(o => o.DataOra));
            return sortedList;
        }
    }
}
