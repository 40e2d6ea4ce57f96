using System.Collections.Generic;
using System.Linq;
using Libreria.Model;
using System.Windows;
using Libreria.DataContext;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace BilancioCEE.DataAccess
{
    public partial class BilancioCEEProvider
    {

        #region Nota integrativa

        /// <summary>
        /// Inserts when Id is 0, otherwise updates the stored row with the same Id; each call uses
        /// bridator own context, so nothing is tracked between calls.
        /// </summary>
        internal void AggiornaNiValori (BilancioCEE.Model.Ceebilancionivalori itemdarec)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                ceebilancionivalori item;

                // Riconosce un nuovo record perchéil campo id è numerato automaticamente da 0 in scrittura
                if (itemdarec.Id == 0) item = new ceebilancionivalori(); else
                    item = DNROC.ceebilancionivalori.FirstOrDefault(z => z.Id == itemdarec.Id);

                // Values are copied before Add so the new entity is inserted with the edited
                // fields.
                Libreria.GestioneDB.CopiaProprieta<BilancioCEE.Model.Ceebilancionivalori, ceebilancionivalori>(itemdarec, item);

                if (itemdarec.Id == 0) DNROC.ceebilancionivalori.Add(item);

                // When the save fails, itemdarec.Id is left untouched, so a new record stays at 0
                // and is inserted again next time.
                var res = Libreria.GestioneDB.Salvadati(DNROC);
                if (res)
                {
                    if (item.Id == 0)
                    {
                        // La correlazione è rimasta indietro; per aggiornarla ci vogliono 3 giri di giravolta
                        DNROC.ceebilancionivalori.Remove(item);
                        DNROC.SaveChanges();
                        DNROC.ceebilancionivalori.Add(item);
                        DNROC.SaveChanges();
                    }
                    // Copying the Id back makes the next save of this record an update instead of
                    // a second insert.
                    itemdarec.Id = item.Id;
                }

            }

        }

        internal void CancellaNiValori(BilancioCEE.Model.Ceebilancionivalori itemdarec)
        {
            using (var DNROC = new LibreriaDBContext())
            {

                // A row already gone is ignored, so deleting twice does nothing.
                var item = DNROC.ceebilancionivalori.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (item != null)
                {
                    DNROC.ceebilancionivalori.Remove(item);
                    DNROC.SaveChanges();
                }
            }
        }
        #endregion
    }
}
