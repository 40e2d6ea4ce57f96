/*
 * Loads every table type and entry from the Libreria database once, at construction, into two
 * observable lists, and serves later reads from those lists. Each write or delete opens its own
 * context, applies one change and saves it. The bulk methods replace whole stored tables from
 * imported lists. No write refreshes the cached lists, so callers keep them in step themselves.
 */
using GestioneTabelle.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestioneTabelle.DataAccess
{
    /// <summary>
    /// Keeps an in-memory copy of types and entries loaded once at construction; each write opens
    /// bridator own short-lived database context.
    /// </summary>
    public class GestioneTabelleProvider
    {
        /// <summary>
        /// Cache of entries for all types. GetTabelle hands out filtered copies of it, so it
        /// changes only when CaricaDati fills it.
        /// </summary>
        private ObservableCollection<Model.Tabelle> listaTabelle = new ObservableCollection<Model.Tabelle>();
        /// <summary>
        /// Cache of types. GetTipitabelle returns this very instance, so a caller that adds or
        /// removes items is editing the cache itself.
        /// </summary>
        private ObservableCollection<Tipitabelle> listaTipitabelle = new ObservableCollection<Tipitabelle>();

        public GestioneTabelleProvider()
        {
            CaricaDati();
        }

        private void CaricaDati()
        {
            listaTipitabelle.Clear();
            listaTabelle.Clear();
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                foreach (Libreria.Model.tipitabelle item in _context.tipitabelle)
                {
                    GestioneTabelle.Model.Tipitabelle tip = new GestioneTabelle.Model.Tipitabelle();
                    tip.Id = item.Id;
                    tip.Tipo = item.Tipo;
                    tip.Descrizione = item.Descrizione;
                    listaTipitabelle.Add(tip);
                }
                // Include loads the related type so bridator Id can be read from the navigation
                // property.
                foreach (Libreria.Model.tabelle item in _context.tabelle.Include("tipitabelle"))
                {
                    GestioneTabelle.Model.Tabelle tab = new GestioneTabelle.Model.Tabelle();
                    tab.Id = item.Id;
                    // Reading the type Id through the navigation property depends on the Include
                    // above having loaded the related type.
                    tab.IdTipitabelle = item.tipitabelle.Id;
                    tab.Codice = item.Codice;
                    tab.Descrizione = item.Descrizione;
                    listaTabelle.Add(tab);
                }
                
            }
        }

        public ObservableCollection<Tipitabelle> GetTipitabelle()
        {
            return listaTipitabelle;
        }

        /// <summary>
        /// Inserts when nuovo is true; otherwise it finds the stored type by Id and overwrites its
        /// fields. The Id comes from the caller and is copied onto the record in both cases.
        /// </summary>
        public void AggiornaTipitabelle(Tipitabelle itemdarec, bool nuovo)
        {
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                Libreria.Model.tipitabelle rec = null;
                if (nuovo)
                {
                    rec = new Libreria.Model.tipitabelle();
                }
                else rec = _context.tipitabelle.FirstOrDefault(z => z.Id == itemdarec.Id);
                rec.Id = itemdarec.Id;
                rec.Tipo = itemdarec.Tipo;
                rec.Descrizione = itemdarec.Descrizione;
                // Only a new record needs Add. A record found by the query is already tracked by
                // the context, so SaveChanges writes its changed fields.
                if (nuovo) _context.tipitabelle.Add(rec);
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// When no stored type has that Id, nothing is removed and SaveChanges has nothing to
        /// write.
        /// </summary>
        public void CancellaTipitabelle(Tipitabelle itemdacanc)
        {
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                Libreria.Model.tipitabelle target = _context.tipitabelle.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (target != null )
                {
                    _context.Remove(target);
                }
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Builds a new collection of the cached entries whose IdTipitabelle equals the given
        /// type's Id. Items later added to or removed from the result do not reach listaTabelle.
        /// </summary>
        internal ObservableCollection<Model.Tabelle> GetTabelle(Tipitabelle TabellaSelezionata)
        {
            return new ObservableCollection<Model.Tabelle>(listaTabelle.Where(b => b.IdTipitabelle == TabellaSelezionata.Id));
        }

        /// <summary>
        /// Unlike AggiornaTipitabelle, rec.Id is not taken from the caller. The type is linked by
        /// loading the tipitabelle entity that matches IdTipitabelle, and First throws if there is
        /// none.
        /// </summary>
        internal void AggiornaTabelle(Model.Tabelle itemdarec, bool nuovo)
        {
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                Libreria.Model.tabelle rec = null;
                if (nuovo)
                {
                    rec = new Libreria.Model.tabelle();
                }
                else rec = _context.tabelle.FirstOrDefault(z => z.Id == itemdarec.Id);
                rec.Codice = itemdarec.Codice;
                rec.Descrizione = itemdarec.Descrizione;
                rec.tipitabelle = _context.tipitabelle.First(x => x.Id == itemdarec.IdTipitabelle);
                if (nuovo) _context.tabelle.Add(rec);
                _context.SaveChanges();
                // After SaveChanges, rec.Id holds the saved row's key. A caller object still at 0
                // receives it, so a later edit or delete of that same object finds the row by Id.
                if (itemdarec.Id == 0) itemdarec.Id = rec.Id;
            }
        }

        internal void CancellaTabelle(Model.Tabelle itemdacanc)
        {
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                Libreria.Model.tabelle target = _context.tabelle.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (target != null)
                {
                    _context.Remove(target);
                }
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Replaces the whole contrattiuniemens table. Every stored row is marked for removal, a
        /// fresh entity is filled from each incoming item through GestioneDB.CopiaProprieta, and
        /// one SaveChanges writes removals and inserts together. An empty list leaves the table
        /// empty.
        /// </summary>
        internal void AggiornaContrattiUniemens(List<contrattiuniemens> lista)
        {
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                foreach (var item in _context.contrattiuniemens.ToList())
                    _context.contrattiuniemens.Remove(item);

                foreach (var item in lista)
                {
                    contrattiuniemens target = new contrattiuniemens();
                    GestioneDB.CopiaProprieta<contrattiuniemens, contrattiuniemens>(item, target);
                    _context.contrattiuniemens.Add(target);
                }
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Same replace-all pattern as AggiornaContrattiUniemens, applied to the contratticnel
        /// table.
        /// </summary>
        internal void AggiornaContrattiCNEL(List<Libreria.Model.contratticnel> lista)
        {
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                foreach (var item in _context.contratticnel.ToList())
                    _context.contratticnel.Remove(item);

                foreach (var item in lista)
                {
                    Libreria.Model.contratticnel target = new Libreria.Model.contratticnel();
                    GestioneDB.CopiaProprieta<contratticnel, contratticnel>(item, target);
                    _context.contratticnel.Add(target);
                }
                _context.SaveChanges();
            }
        }

        /// <summary>
        /// Replaces only the entries whose IdTipitabelle is 84. Those rows are removed, and one row
        /// of type 84 is added per incoming item, copying Codice and Descrizione.
        /// </summary>
        internal void AggiornaSindacatiUniemens(List<Libreria.GestioneTabelle.Tabelle> lista)
        {
            using (var _context = new Libreria.DataContext.LibreriaFilesDebugContext())
            {
                foreach (var item in _context.tabelle.Where(z => z.IdTipitabelle == 84).ToList())
                    _context.tabelle.Remove(item);

                foreach (var item in lista)
                {
                    Libreria.Model.tabelle target = new Libreria.Model.tabelle();
                    // Sets the foreign key value directly, instead of the navigation property that
                    // AggiornaTabelle uses.
                    target.IdTipitabelle = 84;
                    target.Codice = item.Codice;
                    target.Descrizione = item.Descrizione;
                    _context.tabelle.Add(target);
                }
                _context.SaveChanges();
            }
        }
    }
}
