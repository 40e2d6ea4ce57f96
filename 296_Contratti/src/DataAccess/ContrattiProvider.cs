/*
 * Reads and writes contract data through a fresh LibreriaDBContext opened inside each method that
 * touches the database. Rows become Contratti.Model objects for the UI, or WSUpdateContratti
 * objects for a web service. Read methods fill their ObservableCollection results inside the using
 * block, so the returned lists need no open context. Save methods look a row up by Id or add a new
 * one, copy the model's properties onto it, and return the result of
 * Libreria.GestioneDB.Salvadati. Delete methods mark child rows for removal before their parents
 * and commit everything with one Salvadati call at the end.
 */
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {
        public ObservableCollection <Contratti.Model.Travasi> ListaTravasi {
            get;
            set;
        }

        ObservableCollection<Contratti.Model.Minimi> listaminimi;
        ObservableCollection<Contratti.Model.ColonneMinimi> listacolonne;
        /// <summary>
        /// Kept as one instance that CaricaDati clears and refills, so every list returned by
        /// GetContratti is this same object and anyone holding an earlier reference sees the
        /// refreshed contents.
        /// </summary>
        private ObservableCollection<Contratti.Model.Contratti> listaContratti = new ObservableCollection<Contratti.Model.Contratti>();

        public ContrattiProvider()
        {

        }
        /// <summary>
        /// Rebuilds listaContratti from every row of db.contratti, with one new model object per
        /// row; Clear runs first so repeated calls do not pile up duplicate entries.
        /// </summary>
        private void CaricaDati()
        {
            listaContratti.Clear();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (contratti item in db.contratti)
                {
                    Contratti.Model.Contratti tempcontratti = new Contratti.Model.Contratti();
                    Libreria.GestioneDB.CopiaProprieta(item, tempcontratti);
                    listaContratti.Add(tempcontratti);
                }
            }
        }
        internal ObservableCollection<LibreriaWS.WSUpdateContratti.ElementoRetributivo> GetElementiWeb()
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The ObservableCollection constructor enumerates the projection at once, so the
                // query runs while the context is still open and the result does not depend on it
                // after disposal.
                return new ObservableCollection<LibreriaWS.WSUpdateContratti.ElementoRetributivo>(
                    db.elementiretributivi.Select(elementi => new LibreriaWS.WSUpdateContratti.ElementoRetributivo()
                    {
                        Id = elementi.Id,
                        Descrizione = elementi.Descrizione,
                        Codice = elementi.Codice

                    }));
            }
        }
        internal ObservableCollection<LibreriaWS.WSUpdateContratti.Livello> GetLivelliWeb()
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Same pattern as GetElementiWeb; IdContratto is carried along so each grade stays
                // linked to its contract on the web object.
                return new ObservableCollection<LibreriaWS.WSUpdateContratti.Livello>(
                    db.livelli.Select(livelli => new LibreriaWS.WSUpdateContratti.Livello()
                    {
                        Id = livelli.Id,
                        Descrizione = livelli.Descrizione,
                        Codice = livelli.Codice,
                        IdContratto = livelli.IdContratto
                    }));
            }
        }
        internal ObservableCollection<LibreriaWS.WSUpdateContratti.Contratto> GetContrattiWeb()
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The contract's CodiceCNEL column is sent as CCNL; only Id, Descrizione and that
                // code reach the web object.
                return new ObservableCollection<LibreriaWS.WSUpdateContratti.Contratto>(
                    db.contratti.Select(contratti => new LibreriaWS.WSUpdateContratti.Contratto()
                    {
                        Id = contratti.Id,
                        Descrizione = contratti.Descrizione,
                        CCNL = contratti.CodiceCNEL
                    }));
            }
        }




        public ObservableCollection<Model.Contratti> GetContratti()
        {
            // Queries the database on every call; the only reuse is the shared listaContratti
            // instance.
            CaricaDati();
            return listaContratti;
        }
        public bool Aggiorna(Model.Contratti itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // An Id that matches no row, such as one never saved, leads to a new contratti row
                // being added instead of an existing one being updated.
                contratti itemdb = db.contratti.FirstOrDefault(x => x.Id == itemdarec.Id);
                if (itemdb == null)
                {
                    itemdb = new contratti();
                    db.contratti.Add(itemdb);
                }
                Libreria.GestioneDB.CopiaProprieta(itemdarec, itemdb);

                bool ris = Libreria.GestioneDB.Salvadati(db);
                // The Id is copied back to the caller's object even when ris is false, whereas
                // AggiornaLivelli copies it only after a successful save.
                itemdarec.Id = itemdb.Id;
                return ris;
            }
        }
        /// <summary>
        /// Removes the contract and all bridator dependent data in one context and commits with a single
        /// save at the end, so nothing is written if an earlier step throws.
        /// </summary>
        public bool Cancella(Model.Contratti itemdacanc)
        {

            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                contratti itemdb = db.contratti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // When no contract has this Id, no dependents are touched and the save at the end
                // runs on a context with nothing marked.
                if (itemdb != null)
                {
                    // Only pay-item selections with a non-null IdSelezione are matched here; rows
                    // for this contract with a null IdSelezione are left as they are.
                    while (db.vocipagaselezioni.FirstOrDefault(x => x.IdSelezione != null && x.IdContratto == itemdacanc.Id) != null)
                    {
                        vocipagaselezioni itempagasel = db.vocipagaselezioni.FirstOrDefault(x => x.IdSelezione != null && x.IdContratto == itemdacanc.Id);

                        db.Remove(itempagasel);
                    }
                    // For each grade, its valoripaga and livellielementi rows are marked before
                    // the grade itself, keeping children ahead of their parent.
                    while (db.livelli.FirstOrDefault(x => x.IdContratto == itemdacanc.Id) != null)
                    {
                        livelli itemlivello = db.livelli.FirstOrDefault(x => x.IdContratto == itemdacanc.Id);

                        while (db.valoripaga.FirstOrDefault(x => x.IdLivello == itemlivello.Id) != null)
                        {
                            db.Remove(db.valoripaga.FirstOrDefault(x => x.IdLivello == itemlivello.Id));
                        }
                        while (db.livellielementi.FirstOrDefault(x => x.IdLivello == itemlivello.Id) != null)
                        {
                            db.Remove(db.livellielementi.FirstOrDefault(x => x.IdLivello == itemlivello.Id));
                        }
                        db.Remove(itemlivello);
                    }
                    // Pay items follow the same pattern, with their vocipagacalcoli rows marked
                    // before the item.
                    while (db.vocipaga.FirstOrDefault(x => x.IdContratto == itemdacanc.Id) != null)
                    {
                        vocipaga itemvoce = db.vocipaga.FirstOrDefault(x => x.IdContratto == itemdacanc.Id);
                        while (db.vocipagacalcoli.FirstOrDefault(x => x.IdVoce == itemvoce.Id) != null)
                            db.Remove(db.vocipagacalcoli.FirstOrDefault(x => x.IdVoce == itemvoce.Id));

                        db.Remove(itemvoce);
                    }
                    // This pass matches pay values by IdContratto, while the per-grade pass above
                    // matched them only by IdLivello.
                    while (db.valoripaga.FirstOrDefault(x => x.IdContratto == itemdacanc.Id) != null)
                        db.Remove(db.valoripaga.FirstOrDefault(x => x.IdContratto == itemdacanc.Id));

                    // contrattiferie and contrattimaggiorazioni rows have no child tables here, so
                    // each is marked directly.
                    while (db.contrattiferie.FirstOrDefault(x => x.IdContratto == itemdacanc.Id) != null)
                        db.Remove(db.contrattiferie.FirstOrDefault(x => x.IdContratto == itemdacanc.Id));

                    while (db.contrattimaggiorazioni.FirstOrDefault(x => x.IdContratto == itemdacanc.Id) != null)
                        db.Remove(db.contrattimaggiorazioni.FirstOrDefault(x => x.IdContratto == itemdacanc.Id));

                    // Each integration has its integrazioniprofili rows marked before the
                    // integration row itself.
                    while (db.integrazioni.FirstOrDefault(x => x.IdContratto == itemdacanc.Id) != null)
                    {
                        integrazioni itemintegrazioni = db.integrazioni.FirstOrDefault(x => x.IdContratto == itemdacanc.Id);
                        while (db.integrazioniprofili.FirstOrDefault(x => x.IdIntegrazioni == itemintegrazioni.Id) != null)
                        {
                            db.Remove(db.integrazioniprofili.FirstOrDefault(x => x.IdIntegrazioni == itemintegrazioni.Id));
                        }
                        db.Remove(itemintegrazioni);
                    }

                    // Apprenticeship data is nested: profile, then start dates, then seniority
                    // bands, then values; each level is emptied before bridator parent is removed.
                    while (db.apprendistato.FirstOrDefault(x => x.IdContratto == itemdacanc.Id) != null)
                    {
                        apprendistato profiloapp = db.apprendistato.FirstOrDefault(x => x.IdContratto == itemdacanc.Id);

                        while (db.apprendistatodecorrenze.FirstOrDefault(x => x.IdApprendistato == profiloapp.Id) != null)
                        {
                            apprendistatodecorrenze itemappdec = db.apprendistatodecorrenze.FirstOrDefault(x => x.IdApprendistato == profiloapp.Id);

                            while (db.apprendistatoanzianita.FirstOrDefault(x => x.IdApprendistatoDecorrenze == itemappdec.Id) != null)
                            {
                                apprendistatoanzianita itemappanz = db.apprendistatoanzianita.FirstOrDefault(x => x.IdApprendistatoDecorrenze == itemappdec.Id);

                                while (db.apprendistatovalori.FirstOrDefault(x => x.IdApprendistatoAnzianita == itemappanz.Id) != null)
                                {
                                    db.Remove(db.apprendistatovalori.FirstOrDefault(x => x.IdApprendistatoAnzianita == itemappanz.Id));

                                }
                                db.Remove(itemappanz);

                            }
                            db.Remove(itemappdec);

                        }
                        db.Remove(profiloapp);
                    }
                   
                    // The contract row is marked last, after every dependent table listed above.
                    db.Remove(itemdb);
                }

                // The save result is returned whether or not the contract existed.
                return Libreria.GestioneDB.Salvadati(db);
            }
        }

        public ObservableCollection<Model.Settori> GetSettori()
        {
            ObservableCollection<Model.Settori> listasettori = new ObservableCollection<Model.Settori>();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only Id and Descrizione are copied for each sector.
                foreach (Libreria.Model.settori itemset in db.settori)
                {
                    Model.Settori tempsettori = new Model.Settori();
                    tempsettori.Id = itemset.Id;
                    tempsettori.Descrizione = itemset.Descrizione;
                    listasettori.Add(tempsettori);
                }
            }
            return listasettori;
        }

        public ObservableCollection<Contratti.Model.Livelli> GetLivelli(int idcontratto)
        {
            ObservableCollection<Contratti.Model.Livelli> collectionlivelli = new ObservableCollection<Contratti.Model.Livelli>();
            Contratti.Model.Livelli offtemplivelli;
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only grades whose IdContratto equals idcontratto are loaded; an id with no
                // grades yields an empty collection.
                foreach (Libreria.Model.livelli itemlivelli in db.livelli.Where(x => x.IdContratto == idcontratto))
                {
                    offtemplivelli = new Model.Livelli();
                    Libreria.GestioneDB.CopiaProprieta(itemlivelli, offtemplivelli);
                    // IdContratto is set explicitly from the row after the property copy.
                    offtemplivelli.IdContratto = itemlivelli.IdContratto;
                    collectionlivelli.Add(offtemplivelli);
                }
            }
            // Sorting is done in memory on Ordine, and OrderBy is stable, so grades with equal
            // Ordine keep the order the database returned them in; Ordine values 3, 1, 3 come back
            // as 1, 3, 3.
            ObservableCollection<Contratti.Model.Livelli> collectioliv2 = new ObservableCollection<Contratti.Model.Livelli>(collectionlivelli.OrderBy(o => o.Ordine));
            return collectioliv2;
        }

        public bool AggiornaLivelli(Model.Livelli itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // An Id that matches no grade adds a new livelli row instead of updating one.
                livelli itemdb = db.livelli.FirstOrDefault(x => x.Id == itemdarec.Id);
                if (itemdb == null)
                {
                    itemdb = new livelli();
                    db.livelli.Add(itemdb);
                }
                Libreria.GestioneDB.CopiaProprieta(itemdarec, itemdb);

                bool ris = Libreria.GestioneDB.Salvadati(db);
                // The caller's Id is updated only when the save reports success, so a failed
                // insert leaves the model's Id unchanged.
                if (ris) itemdarec.Id = itemdb.Id;
                return ris;
            }
        }

        /// <summary>
        /// Removes a grade together with bridator pay elements and pay values, committing all of it with
        /// one save.
        /// </summary>
        internal bool CancellaLivelli(Model.Livelli itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The ids are gathered into a collection first, which runs the query to completion
                // before any row is fetched and removed.
                ObservableCollection<int> listalivellielementi = new ObservableCollection<int>(
                                                                     db.livellielementi.Where(livelem => livelem.IdLivello == itemdacanc.Id).Select(livelem => livelem.Id)
                                                                    );
                foreach (int idlivelem in listalivellielementi)
                {
                    // Each element row is loaded again by its own id, and removal happens in the
                    // context only, pending the save at the end.
                    livellielementi itemlivelem = db.livellielementi.FirstOrDefault(x => x.Id == idlivelem);
                    db.Remove(itemlivelem);
                }
                // Pay values tied to this grade by IdLivello are gathered and removed the same
                // way; values linked only by contract are not matched here.
                ObservableCollection<int> listavalori = new ObservableCollection<int>(
                                                                       db.valoripaga.Where(valore => valore.IdLivello == itemdacanc.Id).Select(valore => valore.Id)
                                                                      );


                foreach (int idvalore in listavalori)
                {
                    valoripaga itemvalore = db.valoripaga.FirstOrDefault(x => x.Id == idvalore);
                    db.Remove(itemvalore);
                }
                // A grade already missing from the database is skipped; bridator dependent rows are
                // still removed.
                livelli itemdb = db.livelli.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (itemdb != null)
                    db.Remove(itemdb);

                // The single save commits the element, value and grade removals together, and its
                // result becomes the method's result.
                return Libreria.GestioneDB.Salvadati(db);

            }

        }



    }
}
