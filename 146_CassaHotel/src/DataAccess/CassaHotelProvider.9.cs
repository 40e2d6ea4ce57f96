/*
 * Finds a payment type whose upper-cased description contains a fixed phrase, inserting and saving
 * one if none exists, then copies its properties into a new model object for the caller. Each
 * method opens and disposes its own context.
 */
using CassaHotel.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Linq;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {   
        internal Tipiincassi GetTipoIncassoSplitPayment()
        {
            Tipiincassi ti = null;
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                ti = new Tipiincassi();
                // Substring matching means any description containing the phrase qualifies; if
                // several do, FirstOrDefault takes whichever row the query returns first.
                tipiincassi ti1 = dc.tipiincassi.FirstOrDefault(x => x.Descrizione.ToUpper().Contains("SPLIT PAYMENT"));
                if (ti1 == null)
                {
                    ti1 = new tipiincassi();
                    ti1.Descrizione = "SPLIT PAYMENT";
                    dc.tipiincassi.Add(ti1);
                    // Saving here means later calls find this row instead of creating another.
                    dc.SaveChanges();
                }
                GestioneDB.CopiaProprieta(ti1, ti);
            }
            return ti;
        }

        internal Tipiincassi GetTipoIncassoBonusVacanza()
        {
            Tipiincassi ti = null;
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                ti = new Tipiincassi();
                tipiincassi ti1 = dc.tipiincassi.FirstOrDefault(x => x.Descrizione.ToUpper().Contains("BONUS VACANZA"));
                if (ti1 == null)
                {
                    ti1 = new tipiincassi();
                    ti1.Descrizione = "BONUS VACANZA";
                    // Unlike the split payment type, this new row also sets
                    // PagamentoRegistratoreCassa.
                    ti1.PagamentoRegistratoreCassa = 4;
                    dc.tipiincassi.Add(ti1);
                    dc.SaveChanges();
                }
                GestioneDB.CopiaProprieta(ti1, ti);
            }
            return ti;
        }
    }
}
