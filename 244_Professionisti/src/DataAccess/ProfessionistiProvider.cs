/*
 * Reads and writes firms (studio rows) together with their registry record, their first bank
 * account, their linked professionals and their construction-fund codes, converting between Entity
 * Framework entities and the observable GUI models. Every public method opens its own
 * LibreriaDBContext and disposes it before returning, so no tracked entity survives from one call
 * to the next. Loading builds Model.Professionisti objects with nested Studioprofessionisti lists.
 * Saving goes the other way: it first stores the registry record through
 * GestioneAnagraficaProvider.PutAnagrafica so its Id can be set on the firm or link row, then
 * copies matching properties with GestioneDB.CopiaProprieta. Lookup lists come from GestoreTabelle
 * or from the casseedili table.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Professionisti.DataAccess
{
    public class ProfessionistiProvider
    {
        /// <summary>
        /// CaricaDati fills this field and GetProfessionisti returns it. The same instance is
        /// cleared and refilled on every load, so a caller still holding it from an earlier call
        /// sees it change.
        /// </summary>
        private ObservableCollection<Model.Professionisti> LProfessionisti = new ObservableCollection<Model.Professionisti>();

        private ObservableCollection<Tabelle> ListaSesso { get; set; }

        /// <summary>
        /// Rebuilds LProfessionisti from every studio row. The registry, its bank accounts and the
        /// linked professionals with their registry are eager-loaded, so the navigation properties
        /// read in the loop are already loaded.
        /// </summary>
        private void CaricaDati()
        {
            LProfessionisti.Clear();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                foreach (studio st in dc.studio.Include("anagrafica")
                                                  .Include("anagrafica.conticorrenti")
                                                  .Include("studioprofessionisti")
                                                  .Include("studioprofessionisti.anagrafica"))
                {
                    // The Iban comes only from the first bank account of the firm's registry. If
                    // there is no account, it keeps the model's default value.
                    Model.Professionisti p = new Model.Professionisti();

                    ObservableCollection<Model.Studioprofessionisti> L = new ObservableCollection<Model.Studioprofessionisti>();

                    // Copio l'anagrafica
                    p.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(st.IdAnagrafica);
                    // Copio i dati del db nell'oggetto
                    Libreria.GestioneDB.CopiaProprieta(st, p);
                    // assegnamento iban
                    if (st.anagrafica.conticorrenti.Count > 0)
                        p.Iban = st.anagrafica.conticorrenti.First().Iban;
                    // Each link row becomes a GUI item whose Descrizione is the RagionprineVane of
                    // the linked professional's registry record.
                    foreach (studioprofessionisti studioprof in st.studioprofessionisti)
                    {
                        Model.Studioprofessionisti studioprofexGUI = new Model.Studioprofessionisti();
                        // Copio i dati del db nell'oggetto
                        Libreria.GestioneDB.CopiaProprieta(studioprof, studioprofexGUI);
                        studioprofexGUI.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(studioprof.IdAnagrafica);
                        studioprofexGUI.Descrizione = studioprofexGUI.Anagrafica.RagionprineVane;
                        L.Add(studioprofexGUI);
                    }
                    p.StudioProfessionisti = L;

                    // The firm's display text is its own registry RagionprineVane, so firms and
                    // professionals are labelled the same way.
                    p.Descrizione = p.Anagrafica.RagionprineVane;

                    LProfessionisti.Add(p);
                }
            }
        }

        /// <summary>
        /// There is no cache check: each call queries the database again and hands back the shared
        /// LProfessionisti instance.
        /// </summary>
        public ObservableCollection<Model.Professionisti> GetProfessionisti()
        {
            CaricaDati();
            return LProfessionisti;
        }

        /// <summary>
        /// Each lookup list asks GestoreTabelle for a fixed table code. Only the address-type list
        /// also passes ValoreNullo.Vuoto.
        /// </summary>
        public ObservableCollection<Tabelle> GetSesso()
        {
            return GestoreTabelle.GetTabelle(11);
        }

        public ObservableCollection<Tabelle> GetTipoSoggetto()
        {
            return GestoreTabelle.GetTabelle(6);
        }

        public ObservableCollection<Tabelle> GetTipiIndirizzi()
        {
            return GestoreTabelle.GetTabelle(8, ValoreNullo.Vuoto);
        }

        public ObservableCollection<Tabelle> GetTipiProfessionista()
        {
            return GestoreTabelle.GetTabelle(31);
        }

        /// <summary>
        /// Inserts or updates the firm that matches TProfessionista.Id, and creates a new studio
        /// row when no row has that Id, for example 0. On return the model holds the database Ids
        /// and the registry name, so the caller can keep the same object for later saves.
        /// </summary>
        public void AggiornaProfessionista(Model.Professionisti TProfessionista)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                studio st = dc.studio.Include(a => a.anagrafica)
                                     .Include("anagrafica.conticorrenti")
                                     .FirstOrDefault(a => a.Id == TProfessionista.Id);
                if (st == null)
                {
                    st = new studio();
                    dc.studio.Add(st);
                }
                // The registry record is saved first so the firm can point at bridator Id.
                st.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(TProfessionista.Anagrafica).Id;

                GestioneDB.CopiaProprieta(TProfessionista, st);
                // This first save gives a new firm bridator database Id before the bank account is
                // handled.
                dc.SaveChanges();
                // A firm created by this call has no loaded anagrafica navigation. It is filled
                // from the stored registry record, fetched by IdAnagrafica, before its bank
                // accounts are read.
                if (st.anagrafica == null)
                {
                    st.anagrafica = new anagrafica();
                    Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(st.IdAnagrafica);
                    Libreria.GestioneDB.CopiaProprieta(anagrafica, st.anagrafica);
                }
                // Only the first bank account is managed. A null or empty Iban deletes it; any
                // other value updates it or creates it for the firm's registry record.
                conticorrenti ic = st.anagrafica.conticorrenti.FirstOrDefault();

                if (string.IsNullOrEmpty(TProfessionista.Iban))
                {
                    if (ic != null)
                        dc.conticorrenti.Remove(ic);
                }
                else
                {
                    if (ic == null)
                        ic = new conticorrenti { IdAnagrafica = st.IdAnagrafica };
                    ic.Iban = TProfessionista.Iban;
                    // An Id of 0 marks an account that is not yet in the database, so it is added.
                    // An account that already exists is tracked, and assigning Iban is enough.
                    if (ic.Id == 0)
                        dc.conticorrenti.Add(ic);
                }

                dc.SaveChanges();

                // These values are copied back after the second save, when both the firm and the
                // registry Ids are final.
                TProfessionista.Id = st.Id;
                TProfessionista.Anagrafica.Id = st.anagrafica.Id;
                TProfessionista.Anagrafica.RagionprineVane = st.anagrafica.RagionprineVane;

            }
        }
        /// <summary>
        /// Removes the firm's professional link rows and then the firm itself in one SaveChanges
        /// call. An unknown Id leaves the data as it was, and the registry record is left in place.
        /// </summary>
        public void CancellaProfessionista(Model.Professionisti TProfessionista)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                studio st = dc.studio.Include(a => a.studioprofessionisti)
                    .FirstOrDefault(a => a.Id == TProfessionista.Id);
                if (st != null)
                {
                    // The links are copied to a list first, because removing entities while
                    // enumerating the tracked navigation collection could change that collection
                    // during the loop.
                    List<studioprofessionisti> L = st.studioprofessionisti.ToList();
                    foreach (studioprofessionisti x in L)
                    {
                        dc.studioprofessionisti.Remove(x);
                    }
                    dc.studio.Remove(st);
                }
                dc.SaveChanges();
            }
        }

        /// <summary>
        /// Upserts one professional link row by Id. A new row is attached to the firm given by
        /// IdStudio, and the saved Id is written back to the model.
        /// </summary>
        public void AggiornaStudioProf(Model.Studioprofessionisti TStudioprofessionisti)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                studioprofessionisti st = dc.studioprofessionisti.FirstOrDefault(a => a.Id == TStudioprofessionisti.Id);
                if (st == null)
                {
                    st = new studioprofessionisti();
                    dc.studioprofessionisti.Add(st);
                    st.studio = dc.studio.FirstOrDefault(a => a.Id == TStudioprofessionisti.IdStudio);
                }
                // The professional's registry record is saved first so bridator Id can be stored on the
                // link row.
                st.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(TStudioprofessionisti.Anagrafica).Id;


                Libreria.GestioneDB.CopiaProprieta(TStudioprofessionisti, st);
                dc.SaveChanges();
                TStudioprofessionisti.Id = st.Id;
            }
        }
        /// <summary>
        /// Deletes one link row by Id. SaveChanges runs even when no row matched.
        /// </summary>
        public void CancellaStudioProf(Model.Studioprofessionisti TStudioprofessionisti)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                studioprofessionisti st = dc.studioprofessionisti.FirstOrDefault(a => a.Id == TStudioprofessionisti.Id);
                if (st != null)
                {
                    dc.studioprofessionisti.Remove(st);
                }
                dc.SaveChanges();
            }
        }

        /// <summary>
        /// Returns the construction-fund codes whose IdStudioProfessionista equals
        /// idprofessionista. Cassa is taken from the fund's Descrizione, which is available because
        /// casseedili is included. The join keeps only codes that point to an existing fund.
        /// </summary>
        public ObservableCollection<Model.Studioedilizia> GetCodiciEdili(int idprofessionista)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                ObservableCollection<Model.Studioedilizia> L = new ObservableCollection<Model.Studioedilizia>();
                var list = new ObservableCollection<studioedilizia>(
                    from codiciedili in dc.studioedilizia.Include(x => x.casseedili)
                    join cassa in dc.casseedili on codiciedili.IdCassaEdile equals cassa.Id
                    where codiciedili.IdStudioProfessionista == idprofessionista
                    select codiciedili
                    );
                foreach (studioedilizia se in list)
                {
                    L.Add(new Model.Studioedilizia()
                    {
                        Cassa = se.casseedili.Descrizione,
                        Codice = se.Codice,
                        IdCassaEdile = se.IdCassaEdile,
                        Id = se.Id,
                        IdStudioProfessionista = se.IdStudioProfessionista
                    });

                }
                return L;
            }
        }
        /// <summary>
        /// Upserts a code by Id and copies only the three stored fields; Cassa is for display and
        /// is not saved. Persisting goes through GestioneDB.Salvadati instead of a direct
        /// SaveChanges.
        /// </summary>
        public void AggiornaCodiceEdile(Model.Studioedilizia codiceedile)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                studioedilizia se = dc.studioedilizia.FirstOrDefault(x => x.Id == codiceedile.Id);
                if (se == null)
                {
                    se = new studioedilizia();
                    dc.studioedilizia.Add(se);
                }
                se.IdCassaEdile = codiceedile.IdCassaEdile;
                se.IdStudioProfessionista = codiceedile.IdStudioProfessionista;
                se.Codice = codiceedile.Codice;
                GestioneDB.Salvadati(dc);
            }
        }
        /// <summary>
        /// Saves only when a matching row was found and removed.
        /// </summary>
        public void CancellaCodiceEdile(Model.Studioedilizia codiceedile)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                studioedilizia se = dc.studioedilizia.FirstOrDefault(x => x.Id == codiceedile.Id);
                if (se != null)
                {
                    dc.studioedilizia.Remove(se);
                    GestioneDB.Salvadati(dc);
                }
            }
        }

        /// <summary>
        /// The fund list, sorted by Descrizione, is built into a collection before the context is
        /// disposed.
        /// </summary>
        public ObservableCollection<Tabelle> GetCasseEdili()
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                return new ObservableCollection<Tabelle>(
                    from casse in dc.casseedili
                    orderby casse.Descrizione
                    select new Tabelle { Id = casse.Id, Descrizione = casse.Descrizione }
                );
            }
        }
    }
}
