/*
 * Reads and writes contract setup data through LibreriaDBContext: pay-voice structures, the pay
 * voices offered for search, supplementary pay rules with their profiles, additional leave rows
 * and the current activity's contract. Load methods query entity rows, copy them into the
 * Contratti.Model types and return them in an ObservableCollection, mostly sorted. Update methods
 * look up the row by the model's Id, add a row for a new item, copy the fields, save through
 * GestioneDB.Salvadati and write the stored Id back into the model. Where a record has child rows,
 * the delete queues the children before the parent and commits everything in one save.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using aziendeattivitacontratti = Libreria.Model.aziendeattivitacontratti;
using Persone = GestioneAnagrafica.Model.Persone;
using Fornitori = Libreria.Model.Fornitori;
using Persona = Libreria.Model.Persona;
using Contratti.Classi;
using Contratti.Model;
using VocipagaDB = Libreria.Model.vocipaga;
using Vocipaga = Contratti.Model.Vocipaga;
using ProfiliContrattiVocipagaDB = Libreria.Model.profilicontrattivocipaga;
using ProfiliContrattiVocipaga = Contratti.Model.Profilicontrattivocipaga;
using StrutturaVocipaga =Contratti.Model.Vocipagaselezioni;
using StrutturaVocipagaVoci = Contratti.Model.VocipagaselezioniVoci;
using Libreria.Classi;

namespace Contratti.DataAccess
{
    /// <summary>
    /// Data access for contract setup. Every method opens bridator own short-lived LibreriaDBContext, so
    /// entities are never shared between calls and each save covers only what that method changed.
    /// </summary>
    public class ContrattiProvider
    {

        /// <summary>
        /// Deletes a structure, every selection row whose IdSelezione points at it, and the voice
        /// rows under each of those selections, then saves once and returns the outcome of
        /// GestioneDB.Salvadati. For a structure with two selections holding three voices each,
        /// nine removals are queued: six voices, two selections, then the structure itself.
        /// </summary>
        internal bool CancellaStruttura(Contratti.Model.Vocipagaselezioni struttura)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The selections are fetched into a list before the loop starts, so the loop works
                // on a fixed set of rows while removals are being queued.
                foreach (var cancitem in db.vocipagaselezioni.Where(x => x.IdSelezione == struttura.Id).ToList())
                {
                    if(cancitem!=null)
                    {
                        // The voice ids are read before any removal so each voice row can be
                        // loaded and marked for deletion ahead of bridator parent selection.
                        foreach (int idselezione in db.vocipagaselezionivoci.Where(x => x.IdSelezione == cancitem.Id)
                                                                                .Select(x => x.Id))
                        {
                            // Each voice is loaded again by its Id as a tracked entity so that
                            // Remove can mark it for deletion.
                            db.Remove(db.vocipagaselezionivoci.FirstOrDefault(x => x.Id == idselezione));
                        }
                        db.Remove(cancitem);
                    }
                }
                // The structure row is removed last, after bridator children, so the single save sees
                // children and parent going together.
                Libreria.Model.vocipagaselezioni p = db.vocipagaselezioni.First(x => x.Id == struttura.Id);
                db.Remove(p);
                

                // Nothing reaches the database until this single save; the returned bool is the
                // caller's only signal of whether the whole cascade was stored.
                return GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Returns the pay voices a user can pick for a contract: voices bound to no contract
        /// (IdContratto null) plus those of idcontratto, leaving out any with a TipoVoceAutomatica.
        /// For idcontratto 7, a voice of contract 7 and a shared voice are kept, a voice of
        /// contract 9 is not, and an automatic voice of contract 7 is also dropped.
        /// </summary>
        internal ObservableCollection<Vocipaga> CaricaVocipagaRicerca(int idcontratto)
        {
            ObservableCollection<Vocipaga> res = new ObservableCollection<Vocipaga>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Vocipaga itemdarec;
                foreach (VocipagaDB item in db.vocipaga.Where(x=>(x.IdContratto==null || x.IdContratto==idcontratto) && x.TipoVoceAutomatica==null))
                {
                    itemdarec = new Vocipaga();
                    // Rows are copied into the model type, so the returned objects are plain
                    // models and not entities of the context that is disposed right after.
                    GestioneDB.CopiaProprieta(item, itemdarec);
                    res.Add(itemdarec);
                }
            }

            // Sorting is done in memory after the query, and a new collection is built from the
            // ordered sequence because ObservableCollection has no in-place sort.
            var vv = new ObservableCollection<Vocipaga>(res.OrderBy(o => o.Descrizione));
            return vv;
        }

        /// <summary>
        /// Loads the supplementary pay rules of one contract, ordered by Descrizione; only rules
        /// whose IdContratto equals idcontratto are returned, so an unknown contract gives an empty
        /// collection.
        /// </summary>
        internal ObservableCollection<Integrazioni> CaricaIntegrazioni(int idcontratto)
        {
            ObservableCollection<Integrazioni> res = new ObservableCollection<Integrazioni>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Integrazioni itemdarec;
                foreach (integrazioni item in db.integrazioni.Where(x => x.IdContratto == idcontratto))
                {
                    itemdarec = new Integrazioni();
                    itemdarec.Id = item.Id;
                    itemdarec.Descrizione = item.Descrizione;
                    itemdarec.IdContratto = item.IdContratto;
                    itemdarec.Tipo = item.Tipo;
                    res.Add(itemdarec);
                }
            }

            var vv = new ObservableCollection<Integrazioni>(res.OrderBy(o => o.Descrizione));
            return vv;
        }

        /// <summary>
        /// Loads the profiles of one supplementary pay rule with their waiting-day fields and five
        /// day/percentage periods, sorted by Tipo and then Anzianita. For profiles (M, 5), (I, 0)
        /// and (M, 0) the returned order is (I, 0), (M, 0), (M, 5).
        /// </summary>
        internal ObservableCollection<Integrazioniprofili> CaricaProfiliIntegrazioni(int idintegrazione)
        {
            ObservableCollection<Integrazioniprofili> res = new ObservableCollection<Integrazioniprofili>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Integrazioniprofili itemdarec;
                foreach (integrazioniprofili item in db.integrazioniprofili.Where(x => x.IdIntegrazioni == idintegrazione))
                {
                    itemdarec = new Integrazioniprofili();
                    itemdarec.Id = item.Id;
                    itemdarec.IdIntegrazioni = item.IdIntegrazioni;
                    itemdarec.Tipo = item.Tipo;
                    itemdarec.Anzianita = item.Anzianita;
                    itemdarec.GiorniLimiteCarenza = item.GiorniLimiteCarenza;
                    itemdarec.GiorniCarenzaPersi = item.GiorniCarenzaPersi;
                    itemdarec.GiorniPeriodo1 = item.GiorniPeriodo1;
                    itemdarec.PercentualePeriodo1 = item.PercentualePeriodo1;
                    itemdarec.GiorniPeriodo2 = item.GiorniPeriodo2;
                    itemdarec.PercentualePeriodo2 = item.PercentualePeriodo2;
                    itemdarec.GiorniPeriodo3 = item.GiorniPeriodo3;
                    itemdarec.PercentualePeriodo3 = item.PercentualePeriodo3;
                    itemdarec.GiorniPeriodo4 = item.GiorniPeriodo4;
                    itemdarec.PercentualePeriodo4 = item.PercentualePeriodo4;
                    itemdarec.GiorniPeriodo5 = item.GiorniPeriodo5;
                    itemdarec.PercentualePeriodo5 = item.PercentualePeriodo5;
                    res.Add(itemdarec);
                }
            }

            var vv = new ObservableCollection<Integrazioniprofili>(res.OrderBy(o => o.Tipo).ThenBy(o=>o.Anzianita));
            return vv;
        }


        /// <summary>
        /// Inserts or updates a rule: the row is looked up by Id, and when none matches a fresh row
        /// is added to the context before the fields are copied onto it.
        /// </summary>
        internal bool AggiornaIntegrazioni(Integrazioni itemdarec)
        {
            bool nuove = false;
            if (itemdarec.Id == 0)
                nuove = true;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                integrazioni itemdainv = db.integrazioni.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (itemdainv == null)
                {
                    itemdainv = new integrazioni();
                    db.Add(itemdainv);
                }
                itemdainv.Descrizione = itemdarec.Descrizione;
                itemdainv.IdContratto = itemdarec.IdContratto;
                itemdainv.Tipo = itemdarec.Tipo;

                // The bool from Salvadati is returned as is; the Id is copied back whatever the
                // outcome.
                bool esito = GestioneDB.Salvadati(db);
                // Copying the row's Id back lets a new item carry its stored key after the save,
                // so a later call finds the row instead of adding another one.
                itemdarec.Id = itemdainv.Id;

                return esito;
            }
        }

        /// <summary>
        /// Deletes a supplementary pay rule together with all bridator profiles in one save. If the rule
        /// is not found, nothing is removed and the save still runs.
        /// </summary>
        internal void CancellaIntegrazioni(Integrazioni itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var p = db.integrazioni.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (p!= null)
                {   
                    // Profile ids are read first and each profile is loaded by Id to be marked for
                    // removal; they are queued ahead of the rule so one save removes children and
                    // parent together.
                    foreach (var item in db.integrazioniprofili.Where(integrazioniprofili=>integrazioniprofili.IdIntegrazioni==itemdacanc.Id).Select(integrazioniprofili=>integrazioniprofili.Id))
                    {
                        db.Remove(db.integrazioniprofili.FirstOrDefault(x=>x.Id==item));
                    }
                        db.Remove(p);
                }
                // The result of the save is not passed on, so callers of this method get no
                // indication of whether the delete was stored.
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Deletes one profile by Id; when no row has that Id nothing is removed, the save still
        /// runs and its result is returned.
        /// </summary>
        internal bool CancellaProfiliIntegrazioni(Integrazioniprofili itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var p = db.integrazioniprofili.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (p != null)
                    db.Remove(p);
                return GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Here the choice between insert and update rests on Id == 0, not on whether the lookup
        /// found a row; every field is then overwritten from the model.
        /// </summary>
        internal bool AggiornaProfiliIntegrazioni(Integrazioniprofili itemdarec)
        {
            bool nuove = false;
            if (itemdarec.Id == 0)
                nuove = true;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                integrazioniprofili itemdainv = db.integrazioniprofili.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (nuove)
                {
                    itemdainv = new integrazioniprofili();
                    db.Add(itemdainv);
                }
                
                itemdainv.Tipo = itemdarec.Tipo;
                itemdainv.IdIntegrazioni = itemdarec.IdIntegrazioni;
                itemdainv.Tipo = itemdarec.Tipo;
                itemdainv.Anzianita = itemdarec.Anzianita;
                itemdainv.GiorniLimiteCarenza = itemdarec.GiorniLimiteCarenza;
                itemdainv.GiorniCarenzaPersi = itemdarec.GiorniCarenzaPersi;
                itemdainv.GiorniPeriodo1 = itemdarec.GiorniPeriodo1;
                itemdainv.PercentualePeriodo1 = itemdarec.PercentualePeriodo1;
                itemdainv.GiorniPeriodo2 = itemdarec.GiorniPeriodo2;
                itemdainv.PercentualePeriodo2 = itemdarec.PercentualePeriodo2;
                itemdainv.GiorniPeriodo3 = itemdarec.GiorniPeriodo3;
                itemdainv.PercentualePeriodo3 = itemdarec.PercentualePeriodo3;
                itemdainv.GiorniPeriodo4 = itemdarec.GiorniPeriodo4;
                itemdainv.PercentualePeriodo4 = itemdarec.PercentualePeriodo4;
                itemdainv.GiorniPeriodo5 = itemdarec.GiorniPeriodo5;
                itemdainv.PercentualePeriodo5 = itemdarec.PercentualePeriodo5;

                bool esito = GestioneDB.Salvadati(db);
                // The stored key is written back into the model the same way as in
                // AggiornaIntegrazioni.
                itemdarec.Id = itemdainv.Id;

                return esito;
            }

        }

        /// <summary>
        /// Fixed list of profile types built in code on every call with no database access; Codice
        /// is the single-letter key and Descrizione its label, in insertion order.
        /// </summary>
        internal ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaTipiProfiliIntegrazione()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> res = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            res.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "MALATTIA" });
            res.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "I", Descrizione = "INFORTUNIO" });
            res.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "MATERNITA'" });
            return res;
        }

        /// <summary>
        /// Fixed list of supplementary pay types, built fresh on each call without touching the
        /// database, so callers may change their copy freely.
        /// </summary>
        internal ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaTipiIntegrazione()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> res = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            res.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "L", Descrizione = "LORDIZZAZIONE" });
            res.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "PERCENTUALE" });
            return res;
        }

        /// <summary>
        /// Loads a contract's additional leave rows, each with four seniority steps of years, days
        /// and hours plus DataAnzianita and Tipo, ordered by Descrizione.
        /// </summary>
        internal ObservableCollection<Contratti.Model.Contrattiferie> CaricaFerieAggiuntive(int idcontratto)
        {
            ObservableCollection<Contratti.Model.Contrattiferie> res = new ObservableCollection<Contratti.Model.Contrattiferie>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Contratti.Model.Contrattiferie itemdarec;
                foreach (contrattiferie item in db.contrattiferie.Where(x => x.IdContratto == idcontratto))
                {
                    itemdarec = new Contratti.Model.Contrattiferie();

                    itemdarec.Id = item.Id;
                    itemdarec.Descrizione = item.Descrizione;
                    itemdarec.IdContratto = item.IdContratto;
                    itemdarec.AnniAnzianita1 = item.AnniAnzianita1;
                    itemdarec.Giorni1 = item.Giorni1;
                    itemdarec.Ore1 = item.Ore1;
                    itemdarec.AnniAnzianita2 = item.AnniAnzianita2;
                    itemdarec.Giorni2 = item.Giorni2;
                    itemdarec.Ore2 = item.Ore2;
                    itemdarec.AnniAnzianita3 = item.AnniAnzianita3;
                    itemdarec.Giorni3 = item.Giorni3;
                    itemdarec.Ore3 = item.Ore3;
                    itemdarec.AnniAnzianita4 = item.AnniAnzianita4;
                    itemdarec.Giorni4 = item.Giorni4;
                    itemdarec.Ore4 = item.Ore4;
                    itemdarec.DataAnzianita = item.DataAnzianita;
                    itemdarec.Tipo = item.Tipo;

                    res.Add(itemdarec);
                }
            }

            var vv = new ObservableCollection<Contratti.Model.Contrattiferie>(res.OrderBy(o => o.Descrizione));
            return vv;
        }


        /// <summary>
        /// Same insert-or-update pattern as AggiornaIntegrazioni: a row is added when no row has
        /// the Id, all fields are overwritten, and the stored Id is copied back after the save.
        /// </summary>
        internal bool AggiornaFerieAggiuntive(Contratti.Model.Contrattiferie itemdarec)
        {
            bool nuove = false;
            if (itemdarec.Id == 0)
                nuove = true;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                contrattiferie itemdainv = db.contrattiferie.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (itemdainv == null)
                {
                    itemdainv = new contrattiferie();
                    db.Add(itemdainv);
                }
                itemdainv.Descrizione = itemdarec.Descrizione;
                itemdainv.IdContratto = itemdarec.IdContratto;
                itemdainv.AnniAnzianita1 = itemdarec.AnniAnzianita1;
                itemdainv.Giorni1 = itemdarec.Giorni1;
                itemdainv.Ore1 = itemdarec.Ore1;
                itemdainv.AnniAnzianita2 = itemdarec.AnniAnzianita2;
                itemdainv.Giorni2 = itemdarec.Giorni2;
                itemdainv.Ore2 = itemdarec.Ore2;
                itemdainv.AnniAnzianita3 = itemdarec.AnniAnzianita3;
                itemdainv.Giorni3 = itemdarec.Giorni3;
                itemdainv.Ore3 = itemdarec.Ore3;
                itemdainv.AnniAnzianita4 = itemdarec.AnniAnzianita4;
                itemdainv.Giorni4 = itemdarec.Giorni4;
                itemdainv.Ore4 = itemdarec.Ore4;
                itemdainv.DataAnzianita = itemdarec.DataAnzianita;
                itemdainv.Tipo = itemdarec.Tipo;

                bool esito = GestioneDB.Salvadati(db);
                itemdarec.Id = itemdainv.Id;

                return esito;
            }

        }

        /// <summary>
        /// Deletes one leave row by Id; a missing row leaves nothing to remove, but the save still
        /// runs and its result is returned.
        /// </summary>
        internal bool CancellaFerieAggiuntive(Contratti.Model.Contrattiferie itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var p = db.contrattiferie.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (p != null)
                    db.Remove(p);
                return GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Returns the contract of the activity in InfoGlobali.IdAttivitaCorrente. With no current
        /// activity it returns a new, empty Contratti without opening a context.
        /// </summary>
        internal Contratti.Model.Contratti GetContrattoCorrente()
        {
            Contratti.Model.Contratti res = new Contratti.Model.Contratti();

            if (InfoGlobali.IdAttivitaCorrente.HasValue)
            {
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    // Joins the activity-contract links to the contracts, keeps the links of the
                    // current activity and carries each link's swPredefinito flag with its
                    // contract; ToList runs the query so the choice below is made in memory.
                    var contrattiidatt = db.aziendeattivitacontratti.Join(
                                                                                    db.contratti,
                                                                                    aziendeattivitacontratti => aziendeattivitacontratti.IdContratto,
                                                                                    contr => contr.Id,
                                                                                   (aziendeattivitacontratti, contr) => new
                                                                                    {
                                                                                        aziendeattivitacontratti = aziendeattivitacontratti,
                                                                                        contr = contr,
                                                                                    })
                                                                    .Where(h => h.aziendeattivitacontratti.IdAttivita == InfoGlobali.IdAttivitaCorrente)
                                                                    .Select(x => new
                                                                    {
                                                                        swPredefinito = x.aziendeattivitacontratti.swPredefinito,
                                                                        contratto = x.contr,
                                                                    })
                                                                    .ToList();
                    // A link flagged as default wins, otherwise the first linked contract is used.
                    // For an activity linked to contracts 3 and 5 with only 5 flagged, contract 5
                    // is copied; with neither flagged, whichever comes first in the list is
                    // copied.
                    var pred = contrattiidatt.FirstOrDefault(x => x.swPredefinito == true);
                    if (pred != null)
                        GestioneDB.CopiaProprieta(pred.contratto, res);
                    else
                        GestioneDB.CopiaProprieta(contrattiidatt.First().contratto, res);
                }
            }

            return res;
        }
    }
}
