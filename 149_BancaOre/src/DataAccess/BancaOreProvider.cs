/*
 * Reads and writes banca ore rows by mapping Model.Bancaore objects to Libreria.Model.bancaore
 * entities. The list is loaded through GestioneDB.CaricaDati. Saving and deleting each open a
 * short-lived LibreriaDBContext, look the row up by Id and commit with SaveChanges. Saving is an
 * upsert: when no row has the object's Id, such as a fresh object's default 0, a new row is added.
 */
using BancaOre.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace BancaOre.DataAccess
{
    public class BancaOreProvider
    {
        ObservableCollection<Model.Bancaore> CaricaListaBancaOre()
        {
            return GestioneDB.CaricaDati<Model.Bancaore, Libreria.Model.bancaore>();
        }

        public ObservableCollection<Model.Bancaore> GetListaBancaOre()
        {
            return CaricaListaBancaOre();
        }

        public void AggiornaBancaOre(Model.Bancaore TBancaore)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                bancaore bore = context.bancaore.FirstOrDefault(z => z.Id == TBancaore.Id);
                if (bore == null)
                {
                    bore = new bancaore();
                    context.bancaore.Add(bore);
                }
                // Properties are copied before SaveChanges, so a new row gets bridator values in the
                // same save that creates it.
                GestioneDB.CopiaProprieta(TBancaore, bore);
                context.SaveChanges();
                // Writing the stored Id back lets a later save or delete on the same object find
                // the row it just inserted.
                TBancaore.Id = bore.Id;
            }
        }

        public void CancellaBancaOra(Model.Bancaore TBancaore)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                bancaore bore = context.bancaore.FirstOrDefault(z => z.Id == TBancaore.Id);
                // A missing row is ignored and nothing is saved.
                if (bore != null)
                {
                    context.bancaore.Remove(bore);
                    context.SaveChanges();
                }
            }
        }

    }
}
