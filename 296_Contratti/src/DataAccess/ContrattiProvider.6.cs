/*
 * Stores apprenticeship schedules, their seniority steps and each step's values through
 * LibreriaDBContext, and reads the pay items of a contract. Each method opens and disposes its own
 * context, so no tracked entities carry over between calls. GestioneDB.CopiaProprieta moves
 * matching properties between model objects and entities, and GestioneDB.Salvadati saves the
 * context. AggiornaApprendistatoAnzianita looks the schedule up by Id and does nothing when it is
 * not found, so a new schedule must be saved first with AggiornaApprendistatoDecorrenze, which
 * writes the Id back.
 */
using Contratti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {
        /// <summary>
        /// Upsert by Id: an unmatched Id adds a new entity. The entity's Id is copied back after
        /// saving so that the caller's object carries the key of a newly inserted row.
        /// </summary>
        public bool AggiornaApprendistatoDecorrenze(ApprendistatoDecorrenze itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var datodarec = db.apprendistatodecorrenze.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (datodarec == null)
                {
                    datodarec = new apprendistatodecorrenze();
                    db.Add(datodarec);
                }

                GestioneDB.CopiaProprieta(itemdarec, datodarec);
                var rs = GestioneDB.Salvadati(db);
                itemdarec.Id = datodarec.Id;
                return rs;
            }
        }
        /// <summary>
        /// Removes values, then seniority steps, then the schedule, children before parents. If the
        /// Id matches nothing, nothing is removed, but Salvadati still runs and its result is
        /// returned.
        /// </summary>
        internal bool CancellaApprendistatoDecorrenze(ApprendistatoDecorrenze itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Projects only the Ids of the schedule, bridator seniority steps and their values in a
                // single query, so the whole graph is not loaded before deleting.
                var cancitem = db.apprendistatodecorrenze.Where(z => z.Id == itemdacanc.Id).Select(e => new { iddecorrenza = e.Id, apprendistatoanzianita = e.apprendistatoanzianita.Select(x => new { idanziantita = x.Id, idvalori = x.apprendistatovalori.Select(x => x.Id).ToList() }).ToList() }).FirstOrDefault();
                if (cancitem != null)
                {
                    foreach (var idaanziantita in cancitem.apprendistatoanzianita)
                    {
                        foreach (var idvalore in idaanziantita.idvalori)
                        {
                            // Each Id is loaded again as a tracked entity, because db.Remove needs
                            // an entity rather than the projected Id.
                            db.Remove(db.apprendistatovalori.FirstOrDefault(x=>x.Id == idvalore));
                        }
                       db.Remove(db.apprendistatoanzianita.FirstOrDefault(x => x.Id == idaanziantita.idanziantita));
                    }
                    db.Remove(db.apprendistatodecorrenze.FirstOrDefault(x=>x.Id == cancitem.iddecorrenza));
                }
                     
                return GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Replaces every seniority step of the schedule with those in ListaAnzianita. Steps and
        /// their values are loaded eagerly so the old graph can be deleted before the new one is
        /// built.
        /// </summary>
        public void AggiornaApprendistatoAnzianita(ApprendistatoDecorrenze apprendistatoDecorrenze)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
              var datoDAgg=  db.apprendistatodecorrenze.Include("apprendistatoanzianita").Include("apprendistatoanzianita.apprendistatovalori").FirstOrDefault(z => z.Id == apprendistatoDecorrenze.Id);
                if (datoDAgg != null)
                {

                    // Always takes First and saves after each removal. The loop ends only once the
                    // saved deletions drop out of the navigation collections.
                    while (datoDAgg.apprendistatoanzianita.Count != 0)
                    {
                        var appan = datoDAgg.apprendistatoanzianita.First();
                        while (appan.apprendistatovalori.Count != 0)
                        {
                            db.Remove(appan.apprendistatovalori.First());
                            GestioneDB.Salvadati(db);
                        }

                        db.Remove(appan);
                        GestioneDB.Salvadati(db);


                    }

                    foreach (var item in apprendistatoDecorrenze.ListaAnzianita)
                    {
                        // A row whose MeseAnzianita is 0 is skipped along with all of its values.
                        if (item.MeseAnzianita != 0)
                        {
                            var newan = new apprendistatoanzianita();
                            newan.apprendistatodecorrenze = datoDAgg;
                            newan.MeseAnzianita = item.MeseAnzianita;
                            newan.PercentualeRol = item.PercentualeRol;
                            db.Add(newan);
                            // Slot 1 is written when it has a value or when the step has a ROL
                            // percentage. For example, Valore1 = 0 with PercentualeRol = 5 still
                            // creates a value row with Valore 0.
                            if (item.Valore1 != 0 || item.PercentualeRol != 0)
                            {
                                if (item.IdLivello1 == null || string.IsNullOrEmpty(item.Tipo1))
                                {
                                    // Returning here skips the final save, so nothing added in
                                    // this loop is stored. The old steps and values were already
                                    // deleted and saved above.
                                    MessageBox.Show("Livello o tipo obbligatorio");
                                    return;
                                }
                                var newval = new apprendistatovalori();
                                newval.apprendistatoanzianita = newan;
                                if (item.IdElemento1 != null)
                                    newval.elementiretributivi = db.elementiretributivi.FirstOrDefault(x => x.Id == item.IdElemento1);
                                if (item.IdLivello1 != null)
                                    newval.livelli = db.livelli.FirstOrDefault(x => x.Id == item.IdLivello1);
                                // Ordine records which of the three slots the value came from (1,
                                // 2 or 3).
                                newval.Ordine = 1;
                                newval.Tipo = item.Tipo1;
                                newval.Valore = (decimal)item.Valore1;
                                db.Add(newval);
                            }
                            // Slots 2 and 3 are written only when their value is non-null and
                            // non-zero. Unlike slot 1, they are not checked for a level or type.
                            if (item.Valore2 != null && item.Valore2 != 0)
                            {
                                var newval = new apprendistatovalori();
                                newval.apprendistatoanzianita = newan;
                                if (item.IdElemento2 != null)
                                    newval.elementiretributivi = db.elementiretributivi.FirstOrDefault(x => x.Id == item.IdElemento2);
                                if (item.IdLivello2 != null)
                                    newval.livelli = db.livelli.FirstOrDefault(x => x.Id == item.IdLivello2);
                                newval.Tipo = item.Tipo2;
                                newval.Ordine = 2;
                                newval.Valore = (decimal)item.Valore2;
                                db.Add(newval);
                            }
                            if (item.Valore3 != null && item.Valore3 != 0)
                            {
                                var newval = new apprendistatovalori();
                                newval.apprendistatoanzianita = newan;
                                if (item.IdElemento3 != null)
                                    newval.elementiretributivi = db.elementiretributivi.FirstOrDefault(x => x.Id == item.IdElemento3);
                                if (item.IdLivello3 != null)
                                    newval.livelli = db.livelli.FirstOrDefault(x => x.Id == item.IdLivello3);
                                newval.Tipo = item.Tipo3;
                                newval.Ordine = 3;
                                newval.Valore = (decimal)item.Valore3;
                                db.Add(newval);
                            }
                        }
                   
                    }
                    // A single save stores every new step and value added above.
                    GestioneDB.Salvadati(db);
                }
            }
        }

        /// <summary>
        /// Returns the non-automatic pay items (TipoVoceAutomatica null) of a contract. With no
        /// contract, it returns the items that have no contract at all.
        /// </summary>
        internal ObservableCollection<Vocipaga> GetVocipaga(int? idcontratto)
        {
            ObservableCollection<Vocipaga> lista = new ObservableCollection<Vocipaga>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Because filtro is a Func and not an Expression, Where binds to Enumerable.Where.
                // Every vocipaga row is therefore read and then filtered in memory.
                Func<vocipaga, bool> filtro=null;
                // With idcontratto null, only rows whose IdContratto is null are kept. With
                // idcontratto 7, only rows with IdContratto 7 are kept.
                if (!idcontratto.HasValue)
                    filtro = x => x.IdContratto == null && x.TipoVoceAutomatica == null;
                else
                    filtro = x => x.IdContratto == idcontratto && x.TipoVoceAutomatica == null;
                foreach (var item in db.vocipaga.Where(filtro))
                {
                    var item2 = new Vocipaga();
                    GestioneDB.CopiaProprieta(item, item2);
                    lista.Add(item2);
                }
            }
            // Sorting by Codice happens after copying, into a new collection, since the query
            // itself is unordered.
            var ritorn = new ObservableCollection<Vocipaga>(lista.OrderBy(o => o.Codice));
            return ritorn;
        }
    }
    
}
