/*
 * Reads and writes meal-service records through the shared library's database context. Each method
 * opens and disposes its own LibreriaDBContext, and CopiaProprieta copies values between database
 * entities and this module's models. The read methods return ObservableCollections. The two
 * GetPastiErogati overloads use GetTipologiePasti to fill each meal's type description.
 * AggiornaPastiErogati inserts or updates one record and writes its Id back to the caller's
 * object, and CancellaPastiErogati deletes a record by Id.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using PastiErogati.Model;

namespace PastiErogati.DataAccess 
{
    public class PastiErogatiProvider  
    {

        public PastiErogatiProvider() { }

        /// <summary>
        /// Returns every accommodation facility, in the order the context enumerates them, with no
        /// filter and no sort.
        /// </summary>
        public ObservableCollection<Strutturericettive> GetStruttureRicettive() 
        {
            ObservableCollection<Strutturericettive> gruppi = new ObservableCollection<Strutturericettive>();

            using(LibreriaDBContext context = new LibreriaDBContext()) 
            {
                    foreach(Libreria.Model.strutturericettive item in context.strutturericettive)
                    {  
                         Strutturericettive gruppo = new Strutturericettive();
                         Libreria.GestioneDB.CopiaProprieta(item,gruppo);
                         gruppi.Add(gruppo);
                    }
            }

            return gruppi;
        }

        public ObservableCollection<Tipologiapasti> GetTipologiePasti()
        {
            ObservableCollection<Tipologiapasti> tipi = new ObservableCollection<Tipologiapasti>();
            tipi.Clear();

            // A blank entry with default values is put first, ahead of the real types, which are
            // sorted by Descrizione.
            Tipologiapasti tipo = new Tipologiapasti();
         
            tipi.Add(tipo);

            using (LibreriaDBContext context=new LibreriaDBContext())
            {
                foreach(Libreria.Model.tipologiapasti p in  context.tipologiapasti.OrderBy(z => z.Descrizione))
                {
                    tipo = new Tipologiapasti();
           
                    Libreria.GestioneDB.CopiaProprieta(p,tipo);
               
                    tipi.Add(tipo);
                }
            }

            return tipi;
        }

        /// <summary>
        /// Meals served on one date at one facility, sorted by date and then type description.
        /// Because every row shares the same date, the order here is in effect by description
        /// alone.
        /// </summary>
        internal ObservableCollection<Pastierogati> GetPastiErogati(int idstruttura, DateTime dataerogazione)
        {
            ObservableCollection<Tipologiapasti> tipologie = GetTipologiePasti();
            ObservableCollection<Pastierogati> pasti = new ObservableCollection<Pastierogati>();

            using (LibreriaDBContext context=new LibreriaDBContext())
            {
                // Only the date filter runs in the database query. The facility check below is
                // applied row by row in memory.
                var elenco = context.pastierogati.Where(Tpasti => Tpasti.DataErogazione == dataerogazione);
                foreach (var item in elenco)
                {
                    bool ok = true;

                    if (item.IdStrutturaRicettiva != idstruttura)
                        ok = false;

                     if(ok)
                    {
                        Pastierogati pasto = new Pastierogati();
                        Libreria.GestioneDB.CopiaProprieta(item, pasto);

                        // The lookup also searches the blank entry placed first by
                        // GetTipologiePasti. First throws InvalidOperationException if a meal's
                        // type Id matches no entry.
                        pasto.DescrizioneTipologia = tipologie.First(x => x.Id == item.IdTipologiaPasti).Descrizione;

                        pasti.Add(pasto);
                    }
                }
            }

            return new ObservableCollection<Pastierogati>(pasti
             .OrderBy(o => o.DataErogazione).ThenBy(d => d.DescrizioneTipologia));
            

        }





        /// <summary>
        /// Same as the single-date overload, but it keeps meals whose DataErogazione falls between
        /// datainizio and datafine, both ends included, compared as full DateTime values.
        /// </summary>
        internal ObservableCollection<Pastierogati> GetPastiErogati(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Tipologiapasti> tipologie = GetTipologiePasti();
            ObservableCollection<Pastierogati> pasti = new ObservableCollection<Pastierogati>();

            using (LibreriaDBContext context=new LibreriaDBContext())
            {
                var elenco = context.pastierogati.Where(Tpasti => Tpasti.DataErogazione >= datainizio && Tpasti.DataErogazione <= datafine);
                foreach (var item in elenco)
                {
                    bool ok = true;

                    if (item.IdStrutturaRicettiva != idstruttura)
                        ok = false;

                     if(ok)
                    {
                        Pastierogati pasto = new Pastierogati();
                        Libreria.GestioneDB.CopiaProprieta(item, pasto);

                        // Uses the same type lookup as the single-date overload, so a meal with an
                        // unknown type Id makes First throw.
                        pasto.DescrizioneTipologia = tipologie.First(x => x.Id == item.IdTipologiaPasti).Descrizione;

                        pasti.Add(pasto);
                    }
                }
            }

            return new ObservableCollection<Pastierogati>(pasti
             .OrderBy(o => o.DataErogazione).ThenBy(d => d.DescrizioneTipologia));
            

        }



        /// <summary>
        /// Saves one meal. An Id with no matching row is treated as new.
        /// </summary>
        public void AggiornaPastiErogati(Pastierogati pastoerogato)
        {
            using (LibreriaDBContext context=new LibreriaDBContext())
            {
                Libreria.Model.pastierogati model = context.pastierogati.FirstOrDefault(z => z.Id == pastoerogato.Id);

                // No row with this Id means a new record: it is added to the context before bridator
                // properties are filled, so the save inserts it.
                if (model == null)
                {
                    model = new Libreria.Model.pastierogati();
                    context.pastierogati.Add(model);
                }

                // Copying happens after the entity is tracked, so an existing row is updated in
                // place rather than duplicated.
                Libreria.GestioneDB.CopiaProprieta(pastoerogato,model);

                // The Id is copied back to the caller only when Salvadati reports success. On
                // failure the caller's object keeps its previous Id.
                bool ok = Libreria.GestioneDB.Salvadati(context);

                if (ok)
                {
                    if (model.Id == 0)
                    {
                        context.Remove(model);
                        context.SaveChanges();
                        context.pastierogati.Add(model);
                        context.SaveChanges();
                    }

                    // Writing back the database-assigned Id means that a later call with the same
                    // object updates this row instead of inserting another one.
                    pastoerogato.Id = model.Id;
                }

            }
        }

        /// <summary>
        /// Deletes the record with the caller's Id, saving at once in its own context.
        /// </summary>
        public void CancellaPastiErogati(Pastierogati pastoerogato)
        {
            using (LibreriaDBContext context=new LibreriaDBContext())
            {
                Libreria.Model.pastierogati pertinenza = context.pastierogati.FirstOrDefault(z => z.Id == pastoerogato.Id);
                //solo se trovo il record lo cancello 
                  if (pertinenza != null )
                {
                    context.Remove(pertinenza);
                    context.SaveChanges();
                }

            
            }
        }

    }
}
