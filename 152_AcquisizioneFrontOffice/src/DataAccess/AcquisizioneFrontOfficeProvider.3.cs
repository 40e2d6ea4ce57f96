/*
 * Deletes hotel document links and saves or deletes hotel movement links. Each call opens its own
 * LibreriaDBContext, finds a row by Id and commits through GestioneDB.Salvadati. Saving a movement
 * copies the passed item's properties onto a new or loaded entity, then writes the stored key back
 * to the caller's item.
 */
using AcquisizioneFrontOffice.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino.Statics;
using Microsoft.EntityFrameworkCore;
using System.Linq;

namespace AcquisizioneFrontOffice.DataAccess
{
    public partial class AcquisizioneFrontOfficeProvider
    {
        internal void CancellaDocumento(Raccordihoteldocumenti itemdacanc)
        {
            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                var modelItem = c.raccordihoteldocumenti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                c.Remove(modelItem);
                GestioneDB.Salvadati(c);
            }
        }

        internal void AggiornaMovimento(Raccordihotelmovimenti itemdarec)
        {
            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                raccordihotelmovimenti modelItem = null;
                // An Id of 0 means a new row is created; any other Id loads the existing row.
                if (itemdarec.Id == 0)
                    modelItem = new raccordihotelmovimenti();
                else
                    modelItem = c.raccordihotelmovimenti.FirstOrDefault(z => z.Id == itemdarec.Id);

                // A zero unit id is turned into null before copying, so the entity receives null
                // rather than 0.
                if (itemdarec.IdUMScarico == 0)
                    itemdarec.IdUMScarico = null;
                GestioneDB.CopiaProprieta(itemdarec, modelItem);

                if (itemdarec.Id == 0)
                    c.raccordihotelmovimenti.Add(modelItem);
                var salva = GestioneDB.Salvadati(c);

                if (salva)
                {
                    // If the key is still 0 after a successful save, the entity is removed, saved,
                    // re-added and saved once more.
                    if (modelItem.Id == 0)
                    {
                        c.Remove(modelItem);
                        c.SaveChanges();
                        c.raccordihotelmovimenti.Add(modelItem);
                        c.SaveChanges();
                    }
                    // The key is copied back only when Salvadati returned true.
                    itemdarec.Id = modelItem.Id;
                }
            }
        }

        internal void CancellaMovimento(Raccordihotelmovimenti itemdacanc)
        {
            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                // Same lookup-then-remove steps as CancellaDocumento, applied to movement rows.
                var modelItem = c.raccordihotelmovimenti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                c.Remove(modelItem);
                GestioneDB.Salvadati(c);
            }
        }
    }
}
