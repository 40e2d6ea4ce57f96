/*
 * Reads and writes contribution sectors, their dated rates, their job grades with dated rates and
 * linked Ritenuteenti rows, and the export and import of these rows, through LibreriaDBContext.
 * Each method opens its own context in a using block and disposes it before returning, so anything
 * it returns outlives that context. Reads map database entities into Model classes with
 * GestioneDB.CopiaProprieta. Writes map the other way, add the record when it is new, and end with
 * GestioneDB.Salvadati. The two collection fields are refilled together only by
 * GetSettoriContributivi, and GetQualifiche and GetAltriEnti read the Ritenuteenti list, so that
 * call has to come first.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria;
using SettoriContributivi.Model;
using Controlli;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace SettoriContributivi.DataAccess
{
    public class SettoriContributiviProvider
    {
        /// <summary>
        /// Sector list returned by GetSettoriContributivi; the same instance is cleared and
        /// refilled on each call, so a view bound to it sees the refresh rather than a new
        /// collection.
        /// </summary>
        ObservableCollection<Model.Settori> listaSettoriContributivi = new ObservableCollection<Model.Settori>();
        /// <summary>
        /// Ritenuteenti rows loaded together with the sectors. GetQualifiche resolves each grade's
        /// linked row against this list and GetAltriEnti hands it out as is, so it stays empty
        /// until GetSettoriContributivi has run.
        /// </summary>
        ObservableCollection<Model.Ritenuteenti> listaaltrienti = new ObservableCollection<Model.Ritenuteenti>();



        public SettoriContributiviProvider()
        {

        }
        /// <summary>
        /// Both lists are cleared before filling, so repeated calls do not duplicate rows; both
        /// tables are read in full within one context.
        /// </summary>
        private void CaricaDati()
        {
            listaSettoriContributivi.Clear();
            listaaltrienti.Clear();
            
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.settori.Select(settori => settori))
                {
                    //Recupero l'oggetto
                    Model.Settori itemSettori = new Model.Settori();
                    GestioneDB.CopiaProprieta(item, itemSettori);
                    //Aggiungo alla lista
                    listaSettoriContributivi.Add(itemSettori);
                }



                foreach (var item in BRIRAFEN.ritenuteenti)
                {
                    //Recupero l'oggetto
                    Model.Ritenuteenti itemRitenuteenti = new Model.Ritenuteenti();
                    GestioneDB.CopiaProprieta(item, itemRitenuteenti);
                    //Aggiungo alla lista
                    listaaltrienti.Add(itemRitenuteenti);
                }
            }
        }
        /// <summary>
        /// Reloads from the database on every call and returns the shared field, not a fresh
        /// collection.
        /// </summary>
        public ObservableCollection<Model.Settori> GetSettoriContributivi()
        {
            CaricaDati();
            return listaSettoriContributivi;
        }

        /// <summary>
        /// Upsert keyed on Id: an item whose Id matches no row gets a new record added to the
        /// context, otherwise the tracked row is overwritten and saved as a change.
        /// </summary>
        public bool Aggiorna(Model.Settori itemdarec, bool nuovo)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.settori record = BRIRAFEN.settori.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (record == null)
                {
                    record = new Libreria.Model.settori();
                    BRIRAFEN.Add(record);
                }
                GestioneDB.CopiaProprieta(itemdarec, record);
                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }
        public bool Cancella(Model.Settori itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Loads the sector together with bridator dated rates and bridator job grades with their
                // rates in one query, so each child can be removed before bridator parent.
                var result = BRIRAFEN.settori
                   .Where(settori => settori.Id == itemdacanc.Id)
                   .Select(settori => new
                   {
                       settori = settori,
                       settoricontributi = settori.settoricontributi,
                       qualifiche = settori.qualifiche.Select(qualifiche => new
                       {
                           qualifiche,
                           qualifichecontributi = qualifiche.qualifichecontributi
                       })

                   }).FirstOrDefault();

                // When no sector has that Id nothing is removed, and the save below still runs
                // with no pending changes.
                if (result != null)
                {
                    while (result.settoricontributi.Count != 0)
                        BRIRAFEN.Remove(result.settoricontributi.First());
                    if (result.qualifiche != null)
                    {
                        foreach (var item in result.qualifiche)
                        {
                            while (item.qualifichecontributi.Count != 0)
                                BRIRAFEN.Remove(item.qualifichecontributi.First());
                            BRIRAFEN.Remove(item.qualifiche);
                        }
                    }
                    
                    BRIRAFEN.Remove(result.settori);
                }
                // One save commits every removal together, and its result is the method's result.
                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }
        /// <summary>
        /// Rates of one sector, newest Decorrenza first: rows dated D1 &lt; D2 &lt; D3 come back as
        /// D3, D2, D1.
        /// </summary>
        internal ObservableCollection<SettoriContributi> GetSettoriContributi(int idsettore)
        {
            
            ObservableCollection<SettoriContributi> tx = new ObservableCollection<SettoriContributi>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.settoricontributi.Where(settoricontributi => settoricontributi.IdSettore == idsettore))
                {
                    //Recupero l'oggetto
                    SettoriContributi itemSettoriContributi = new SettoriContributi();
                    GestioneDB.CopiaProprieta(item, itemSettoriContributi);
                    //Aggiungo alla lista
                    tx.Add(itemSettoriContributi);
                }
            }
            // Sorting runs in memory on the mapped items, after the context is already disposed.
            ObservableCollection<SettoriContributi> tz = new ObservableCollection<SettoriContributi>(tx.OrderByDescending(o => o.Decorrenza));
            return tz;
        }



        public bool AggiornaSettoriContributi(Model.SettoriContributi itemdarec)
        {
            
            bool nuovo = false;
            // Id 0 marks an item not yet stored; any other Id is looked up and updated in place
            // through the context's change tracking.
            if (itemdarec.Id == 0)
                nuovo = true;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.settoricontributi record = null;
                if (nuovo)
                {
                    record = new Libreria.Model.settoricontributi();
                }
                else
                    record = BRIRAFEN.settoricontributi.FirstOrDefault(z => z.Id == itemdarec.Id);
                
                GestioneDB.CopiaProprieta(itemdarec, record);

                if (nuovo)
                {
                    // A new rate is tied to bridator sector through the navigation property. First
                    // throws if IdSettore matches no sector.
                    record.settori = BRIRAFEN.settori.First(z => z.Id == itemdarec.IdSettore);
                    BRIRAFEN.Add(record);
                }
                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Deletes by Id only; an Id with no row leaves nothing to remove and the save still runs.
        /// </summary>
        public bool CancellaSettoriContributi(SettoriContributi itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var settoricontributi = BRIRAFEN.settoricontributi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (settoricontributi != null)
                {
                    BRIRAFEN.Remove(settoricontributi);
                }

                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }
        /// <summary>
        /// Builds each grade with its rates sorted newest first and its linked rows sorted by
        /// Ente.Codice, then sorts the grades by Codice. Ente is looked up in listaaltrienti, so
        /// GetSettoriContributivi must have filled that list; a row not found there leaves Ente
        /// null, and the sort on Ente.Codice then has no Codice to read.
        /// </summary>
        internal ObservableCollection<Qualifiche> GetQualifiche(int idsettore)
        {
            ObservableCollection<Qualifiche> tx = new ObservableCollection<Qualifiche>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Each job grade is read with bridator rates and linked bodies, so the loop below needs
                // no further queries.
                foreach (var item in BRIRAFEN.qualifiche.Where(qualifiche => qualifiche.IdSettore == idsettore)
                    .Select(qualifiche => new { qualifiche = qualifiche, qualifichecontributi = qualifiche.qualifichecontributi, qualificheenti = qualifiche.qualificheenti })
                    )
                {
                    Qualifiche itemSubservizi = new Qualifiche();
                    GestioneDB.CopiaProprieta(item.qualifiche, itemSubservizi);
                    itemSubservizi.ListaContributi = new ObservableCollection<QualificheContributi>();
                    itemSubservizi.ListaEnti = new ObservableCollection<QualificheEnti>();
                    foreach (var x in item.qualifichecontributi)
                    {
                        QualificheContributi qc = new QualificheContributi();
                        GestioneDB.CopiaProprieta(x, qc);
                        // IdQualifica is taken from the parent grade that the projection loaded
                        // with each rate.
                        qc.IdQualifica = x.qualifiche.Id;
                        itemSubservizi.ListaContributi.Add(qc);
                    }
                    // The list is replaced by a sorted copy, not sorted in place, so
                    // ListaContributi ends up a new instance.
                    itemSubservizi.ListaContributi = new ObservableCollection<QualificheContributi>(itemSubservizi.ListaContributi.OrderByDescending(o => o.Decorrenza));

                    foreach (var qe in item.qualificheenti)
                    {
                        QualificheEnti qec = new QualificheEnti();
                        GestioneDB.CopiaProprieta(qe, qec);
                        // The match is on IdRitenuta against the cached list, with no database
                        // query.
                        qec.Ente = listaaltrienti.FirstOrDefault(x => x.Id == qe.IdRitenuta);
                        itemSubservizi.ListaEnti.Add(qec);
                    }
                    itemSubservizi.ListaEnti = new ObservableCollection<QualificheEnti>(itemSubservizi.ListaEnti.OrderBy(o => o.Ente.Codice));


                    tx.Add(itemSubservizi);
                }
            }
            // Grades with Codice B then A come back as A, B.
            ObservableCollection<Qualifiche> tz = new ObservableCollection<Qualifiche>(tx.OrderBy(o => o.Codice));
            return tz;
        }

        /// <summary>
        /// Inserts when Id is 0, otherwise updates the row with that Id. The stored key is written
        /// back into itemdarec after the save whether or not it succeeded, so the next call with
        /// the same item takes the update path.
        /// </summary>
        internal bool AggiornaQualifiche(Qualifiche itemdarec)
        {

            bool nuovo = false;
            if (itemdarec.Id == 0)
                nuovo = true;
            bool risultato = true;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.qualifiche record = null;
                if (nuovo)
                {
                    record = new Libreria.Model.qualifiche();
                }
                else
                    record = BRIRAFEN.qualifiche.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, record);

                if (nuovo)
                {
                    // A new job grade is attached to bridator sector. First throws if IdSettore does
                    // not exist.
                    record.settori = BRIRAFEN.settori.First(z => z.Id == itemdarec.IdSettore);
                    BRIRAFEN.Add(record);
                }
                risultato = GestioneDB.Salvadati(BRIRAFEN);
                itemdarec.Id = record.Id;
            }
            return risultato;
        }

        /// <summary>
        /// Children are found through the item's own ListaContributi and ListaEnti, as
        /// GetQualifiche filled them, not by querying the grade's rows; entries no longer in the
        /// database are skipped.
        /// </summary>
        internal bool CancellaQualifiche(Qualifiche itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var qcc in itemdacanc.ListaContributi)
                {
                    var qualifichecontributi = BRIRAFEN.qualifichecontributi.FirstOrDefault(z => z.Id == qcc.Id);
                    if (qualifichecontributi != null)
                    {
                        BRIRAFEN.Remove(qualifichecontributi);
                    }
                }

                foreach (var qec in itemdacanc.ListaEnti)
                {
                    var qualificheenti = BRIRAFEN.qualificheenti.FirstOrDefault(z => z.Id == qec.Id);
                    if (qualificheenti != null)
                    {
                        BRIRAFEN.Remove(qualificheenti);
                    }
                }
                // The job grade itself is removed last, after bridator children.
                var qualifiche = BRIRAFEN.qualifiche.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (qualifiche != null)
                {
                    BRIRAFEN.Remove(qualifiche);
                }

                // One save commits the removed children and the grade together.
                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }



        #region qualifichescontributi
        /// <summary>
        /// Same insert-or-update rule as AggiornaQualifiche, but the new key reaches itemdarec only
        /// when the save reports success and the row was new.
        /// </summary>
        internal bool AggiornaQualificheContributi(QualificheContributi itemdarec)
        {

            bool nuovo = false;
            if (itemdarec.Id == 0)
                nuovo = true;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.qualifichecontributi record = null;
                if (nuovo)
                {
                    record = new Libreria.Model.qualifichecontributi();
                }
                else
                    record = BRIRAFEN.qualifichecontributi.FirstOrDefault(z => z.Id == itemdarec.Id);
                
                GestioneDB.CopiaProprieta(itemdarec, record);

                if (nuovo)
                {
                    // The parent grade is found by IdQualifica; First throws when no grade has
                    // that Id.
                    record.qualifiche = BRIRAFEN.qualifiche.First(z => z.Id == itemdarec.IdQualifica);
                    BRIRAFEN.Add(record);
                }
                var risultato = GestioneDB.Salvadati(BRIRAFEN);
                if (risultato && nuovo)
                    itemdarec.Id = record.Id;
                return risultato;
            }
        }
        /// <summary>
        /// Removes the one rate row with that Id, if any, then saves.
        /// </summary>
        internal bool CancellaQualificheContributi(QualificheContributi itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var qualifichecontributi = BRIRAFEN.qualifichecontributi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (qualifichecontributi != null)
                {
                    BRIRAFEN.Remove(qualifichecontributi);
                }

                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }
        #endregion

        /// <summary>
        /// Finds the sector of a contract linked to the current activity in InfoGlobali: the
        /// contract flagged swPredefinito wins, else the first linked one. With no current
        /// activity, no matching activity or no linked contracts, an empty Settori is returned.
        /// Example: contracts A (not flagged) and B (flagged) give B's sector; A alone gives A's.
        /// </summary>
        internal Settori GetSettoreCorrente()
        {
            Settori sec = new Settori();
            if (InfoGlobali.IdAttivitaCorrente != null)
            {
                using (var BRIRAFEN = new LibreriaDBContext())
                {
                    var result = BRIRAFEN.aziendeattivita
                    .Where(aziendeattivita => aziendeattivita.Id == InfoGlobali.IdAttivitaCorrente)
                    .Select(aziendeattivita => new
                    {
                        aziendeattivitacontratti = aziendeattivita.aziendeattivitacontratti.Select(aziendeattivitacontratti => new
                        {
                            swPredefinito = aziendeattivitacontratti.swPredefinito,
                            contratti = (from contratti in BRIRAFEN.contratti
                                            join settori in BRIRAFEN.settori on contratti.IdSettore equals settori.Id
                                            where contratti.Id == aziendeattivitacontratti.IdContratto
                                            select new
                                            {
                                                contratti = contratti,
                                                settori = settori
                                            }).FirstOrDefault()
                        })

                    }).FirstOrDefault();

                    if (result != null && result.aziendeattivitacontratti.Count() != 0)
                    {
                        var pred = result.aziendeattivitacontratti.FirstOrDefault(x => x.swPredefinito == true);
                        if (pred != null)
                            GestioneDB.CopiaProprieta(pred.contratti.settori, sec);
                        else
                            GestioneDB.CopiaProprieta(result.aziendeattivitacontratti.First().contratti.settori, sec);
                    }
                }
            }
            return sec;
        }

        /// <summary>
        /// Returns the shared field, filled only by GetSettoriContributivi.
        /// </summary>
        internal ObservableCollection<Ritenuteenti> GetAltriEnti()
        {
            return listaaltrienti;
        }

        /// <summary>
        /// Stores only the grade key and Ente.Id as IdRitenuta; the save result is ignored and the
        /// generated Id is copied back to itemdarec, the key CancellaQualificheEnti later deletes
        /// by.
        /// </summary>
        internal void AggiungiQualificheEnti(QualificheEnti itemdarec)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.qualificheenti record = new Libreria.Model.qualificheenti();
                record.IdQualifica = itemdarec.IdQualifica;
                record.IdRitenuta = itemdarec.Ente.Id;
                BRIRAFEN.Add(record);
                GestioneDB.Salvadati(BRIRAFEN);
                itemdarec.Id = record.Id;
            }
        }

        /// <summary>
        /// Deletes by Id, ignoring an Id with no row; nothing is reported back to the caller.
        /// </summary>
        internal void CancellaQualificheEnti(QualificheEnti itemdacanc)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var qualificheenti = BRIRAFEN.qualificheenti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (qualificheenti != null)
                {
                    BRIRAFEN.Remove(qualificheenti);
                    
                }
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Returns the entity itself after its context is disposed; the query asks for no related
        /// rows.
        /// </summary>
        internal settori GetSettore(int idsettore)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                settori x = BRIRAFEN.settori.FirstOrDefault(x => x.Id == idsettore);
                return x;
            }
        }

        /// <summary>
        /// The collection constructor enumerates the query while the context is still open, so all
        /// rows are read before disposal.
        /// </summary>
        internal ObservableCollection<settoricontributi> GetSettoriContributiExport(int idsettore)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                return new ObservableCollection<settoricontributi>(BRIRAFEN.settoricontributi.Where(x => x.IdSettore == idsettore));
            }
        }

        internal ObservableCollection<qualifiche> GetQualificheExport(int idsettore)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                return new ObservableCollection<qualifiche>(BRIRAFEN.qualifiche.Where(x => x.IdSettore == idsettore));
            }
        }

        /// <summary>
        /// Rates are filtered by their grade's IdSettore through the join on IdQualifica.
        /// </summary>
        internal ObservableCollection<qualifichecontributi> GetQualificheContributiExport(int idsettore)
        {
            ObservableCollection<qualifichecontributi> ty = new ObservableCollection<qualifichecontributi>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in from qualifichecontributi in BRIRAFEN.qualifichecontributi
                                     join qualifiche in BRIRAFEN.qualifiche on qualifichecontributi.IdQualifica equals qualifiche.Id
                                     where qualifiche.IdSettore == idsettore
                                     select qualifichecontributi
                      )
                {
                    ty.Add(item);
                }
            }
            return ty;
        }

        /// <summary>
        /// The rate columns that WpfVariazioneAliquota offers, by the Id of SettoriContributiviVVM.ContributiVariazione
        /// (1 IVS ... 9 AGG. 2).
        /// </summary>
        private static readonly string[] CampiVariazione = { "CtrIvs", "CtrDs", "CtrTfr", "CtrCuaf", "CtrCig", "CtrMalattia", "CtrMaternita", "CtrAggiuntivo1", "CtrAggiuntivo2" };

        /// <summary>
        /// Changes one contribution rate from the old value to the new one, from the given date, in every
        /// qualification of the sector whose rate in force at that date has the old value.
        /// </summary>
        internal bool VariazioneAliquota(int idsettore, int contributo, DateTime decorrenza, decimal? vecchiovalore, decimal? nuovovalore)
        {
            // All rate rows of the sector's grades are loaded and tracked, then handled per grade,
            // so each grade's row in force is chosen only among its own rows.
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var righe = BRIRAFEN.qualifichecontributi.Where(x => x.qualifiche.IdSettore == idsettore).ToList();
                foreach (var qualifica in righe.GroupBy(x => x.IdQualifica))
                {
                    var riga = VariaContributo(qualifica, contributo, decorrenza, vecchiovalore, nuovovalore);
                    // A returned row with a nonzero Id is already tracked and is saved as a
                    // change; one with Id 0 is a new copy and must be added. Grades that yield
                    // null stay untouched.
                    if (riga != null && riga.Id == 0) BRIRAFEN.Add(riga);
                }
                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// The rate row of one qualification that carries the change, or null when the rate in force at the
        /// date (the latest row dated on or before it) is missing or has not the old value: the row in force
        /// itself when it is dated that day, else a copy of it dated that day (Id 0, to be inserted).
        /// </summary>
        internal static qualifichecontributi VariaContributo(IEnumerable<qualifichecontributi> righe, int contributo, DateTime decorrenza, decimal? vecchiovalore, decimal? nuovovalore)
        {
            // Latest row dated on or before decorrenza: rows at D1 and D3 with decorrenza D2
            // between them pick D1; a decorrenza before every row yields null.
            var vigente = righe.Where(x => x.Decorrenza <= decorrenza).OrderByDescending(x => x.Decorrenza).FirstOrDefault();
            // contributo is 1-based: 1 gives CtrIvs, 3 gives CtrTfr, 9 gives CtrAggiuntivo2; any
            // value outside 1 to 9 makes the array index throw.
            var campo = typeof(qualifichecontributi).GetProperty(CampiVariazione[contributo - 1]);
            // Nullable comparison: a null vecchiovalore matches only a null field, and 9.19 equals
            // a stored 9.190 because decimals compare by value.
            if (vigente == null || (decimal?)campo.GetValue(vigente) != vecchiovalore) return null;
            var riga = vigente;
            // A row dated that same day is changed in place; otherwise the copy starting at
            // decorrenza keeps every other rate of the row in force. Example: CtrIvs 9.19 in
            // force, old 9.19, new 9.49, so the copy carries 9.49 and the earlier row keeps 9.19
            // for earlier dates.
            if (vigente.Decorrenza != decorrenza)
            {
                riga = GestioneDB.CopiaProprieta(vigente, new qualifichecontributi(), true);
                riga.Decorrenza = decorrenza;
            }
            campo.SetValue(riga, nuovovalore);
            return riga;
        }

        /// <summary>
        /// Adds the entity as received, keeping whatever Id it carries, unlike the rate imports.
        /// </summary>
        internal bool ImportaSettore(settori settore)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                BRIRAFEN.Add(settore);
                return GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// The save result is ignored, so the caller is not told whether the rows were stored.
        /// </summary>
        internal void ImportaSettoriContributi(ObservableCollection<settoricontributi> settoricontributi)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in settoricontributi)
                {
                    // The exported key is dropped, so the row gets a new one.
                    item.Id = 0;
                    BRIRAFEN.Add(item);
                }
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Inserts a copy with a new key and returns that key (0 if the save fails); the item keeps its
        /// exported Id, by which the caller finds the imported rates.
        /// </summary>
        internal int ImportaQualifica(qualifiche item)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var nuova = GestioneDB.CopiaProprieta(item, new qualifiche(), true);
                BRIRAFEN.Add(nuova);
                GestioneDB.Salvadati(BRIRAFEN);
                return nuova.Id;
            }
        }

        /// <summary>
        /// IdQualifica is stored as received, so it must already hold the key of the grade that
        /// ImportaQualifica inserted; the save result is ignored.
        /// </summary>
        internal void ImportaQualificaContributo(qualifichecontributi contributo)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                contributo.Id = 0;
                BRIRAFEN.Add(contributo);
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }
    }
}
