/*
 * Handles an employee's declared income per year and the dependant (carichi) entries tied to a
 * year's settings and a family member. Every method works inside its own short-lived
 * LibreriaDBContext. Reads hand back model copies. Updates find the row by Id and insert a new one
 * when none exists, then re-link navigation properties from ids carried by the model before
 * calling Salvadati.
 */
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using RapportiLavoro.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        public Anagraficaredditi GetReddito(Dipendente dipendente, int anno)
        {
            Anagraficaredditi item = new Anagraficaredditi();
            using (var dbint = new LibreriaDBContext())
            {
                // The join on anagrafica filters the same way as comparing IdAnagrafica directly.
                // If several rows share the year, FirstOrDefault picks one with no ordering.
                var aa = from anagraficaredditi in dbint.anagraficaredditi
                         join ana in dbint.anagrafica on anagraficaredditi.IdAnagrafica equals ana.Id
                         where ana.Id == dipendente.DatiAnagrafici.Id
                         && anagraficaredditi.Anno==anno
                         select anagraficaredditi;

                var dbitem =aa.FirstOrDefault();
                // No income for that year returns null, not the empty item created above.
                if (dbitem == null)
                    return null;

                GestioneDB.CopiaProprieta(dbitem, item);
                return item;
            }


        }
        public ObservableCollection<int> GetAnniDatiRedditi(Dipendente dipendente)
        {
            using (var dbint = new LibreriaDBContext())
            {
                // The collection is built while the context is still open. Years are not
                // deduplicated, so two rows for the same year give that year twice.
                return new ObservableCollection<int>(
                    dbint.anagraficaredditi.Where(anagraficaredditi => anagraficaredditi.IdAnagrafica ==  dipendente.DatiAnagrafici.Id)
                        .Select(anagraficaredditi => anagraficaredditi.Anno)
                    );
            }
        }

        public bool AggiornaReddito(Anagraficaredditi reddito)
        {
            using (var dbint = new LibreriaDBContext())
            {
                var dbitem = dbint.anagraficaredditi.FirstOrDefault(x => x.Id == reddito.Id);
                if (dbitem == null)
                {
                    dbitem = new Libreria.Model.anagraficaredditi();
                    dbint.Add(dbitem);
                }
                GestioneDB.CopiaProprieta(reddito, dbitem);
                // The anagrafica link is set on every save, insert or update, after the property
                // copy, and First throws if IdAnagrafica matches no row. No Id is written back
                // into reddito.
                dbitem.anagrafica = dbint.anagrafica.First(x => x.Id == reddito.IdAnagrafica);
                return dbint.Salvadati();
            }
        }

        public bool CancellaReddito(Anagraficaredditi item)
        {
            using (var dbint = new LibreriaDBContext())
            {
                var dbitem = dbint.anagraficaredditi.FirstOrDefault(x => x.Id == item.Id);
                if (dbitem != null)
                {
                    dbint.Remove(dbitem);
                    return dbint.Salvadati();
                }
            }
            // Reached only when no row had the Id; nothing is saved in that case.
            return false;
        }

        /// <summary>
        /// Removes every dependant entry for this family member across all years. Zero matches
        /// still saves and returns bridator result.
        /// </summary>
        public  bool CancellaTuttiCarichi(int idFamiliare)
        {
            ObservableCollection<anagraficacarichi> dbitems = new ObservableCollection<anagraficacarichi>();
            using (var dbint = new LibreriaDBContext())
            {
                // RemoveRange runs the Where query and marks every matching row deleted; the
                // deletes take effect in Salvadati.
                dbint.anagraficacarichi.RemoveRange(dbint.anagraficacarichi.Where(x=>x.IdFamiliare==idFamiliare));

                return dbint.Salvadati();
            }
        }

        public  bool AggiornaAnagraficaCarichi(Anagraficacarichi carico)
        {
            using (var dbint = new LibreriaDBContext())
            {
                var dbitem = dbint.anagraficacarichi.FirstOrDefault(x=>x.Id ==carico.Id);
                if (dbitem == null)
                {
                    dbitem = new Libreria.Model.anagraficacarichi();
                    dbint.Add(dbitem);
                }
                GestioneDB.CopiaProprieta(carico, dbitem);
                // The annual link comes from carico.DatiAnnuali, so that must be non-null, and the
                // family link comes from IdFamiliare. Either First throws when its row is missing.
                dbitem.anagraficadatiannuali = dbint.anagraficadatiannuali.First(x => x.Id == carico.DatiAnnuali.Id);
                dbitem.anagraficafamiliari = dbint.anagraficafamiliari.First(x => x.Id == carico.IdFamiliare);
                bool ris= dbint.Salvadati();
                // The Id read after Salvadati gives a new entry its key for later updates or
                // deletes.
                carico.Id = dbitem.Id;
                return ris;
            }          
        }

        public bool CancellaAnagraficaCarichi(Anagraficacarichi carico)
        {
            using (var dbint = new LibreriaDBContext())
            {
               var dbitem= dbint.anagraficacarichi.FirstOrDefault(x => x.Id == carico.Id);
                // A missing row returns false without calling Salvadati.
                if (dbitem == null)
                    return false;
                dbint.Remove(dbitem);
                return dbint.Salvadati();
            }
        }
    }
}
