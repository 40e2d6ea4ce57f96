/*
 * Loads and saves Casseedili records together with their contributions, bank accounts (Iban) and
 * minimi records, copying between database records and model objects. Provinces are read once from
 * a separate file context when the provider is built, and they then serve as the lookup for each
 * fund's Provincia. Every other call opens its own LibreriaDBContext, so no record stays tracked
 * between calls. Contributions take their CassaEdile from the fund list that GetCasseedili fills,
 * so that list must be loaded first for the link to resolve. Save methods insert or update by Id,
 * and delete methods do nothing when no record matches.
 */
using Libreria;
using Libreria.DataContext;
using CasseEdili.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;

namespace CasseEdili.DataAccess
{
    public class CasseediliProvider
    {
        /// <summary>
        /// Province cache filled only by the constructor. It is the lookup for every
        /// Casseedili.Provincia that CaricaCasseedili sets.
        /// </summary>
        private ObservableCollection<Province> LProvince = new ObservableCollection<Province>();
        /// <summary>
        /// One shared list that CaricaCasseedili clears and refills, so each GetCasseedili call
        /// returns this same instance. CaricaCasseediliContributi also looks funds up here.
        /// </summary>
        private ObservableCollection<Casseedili> LCasseedili = new ObservableCollection<Casseedili>();

        public CasseediliProvider()
        {
            using (var db = new LibreriaFilesContext())
            {
                // Ordered by Descrizione so the province list comes back sorted. It is never
                // reloaded, so province changes need a new provider.
                var tprovince = db.province.OrderBy(z => z.Descrizione);
                foreach (var rec in tprovince)
                {
                    Province Tprovincia = new Province();
                    Tprovincia.Descrizione = rec.Descrizione;
                    Tprovincia.Id = rec.Id;
                    LProvince.Add(Tprovincia);
                }
            }
        }

        private ObservableCollection<Casseedili> CaricaCasseedili()
        {
            // Clearing rather than replacing keeps the same collection, so anything already bound
            // to it sees the refreshed rows.
            LCasseedili.Clear();
            using (var db = new LibreriaDBContext())
            {
                var tcasseedili = db.casseedili;
                foreach (var rec in tcasseedili)
                {
                    Casseedili Tcasseedili = new Casseedili();
                    GestioneDB.CopiaProprieta(rec, Tcasseedili);
                    // Matched by IdProvincia against the cached provinces, so Provincia stays null
                    // when no province has that Id.
                    Tcasseedili.Provincia = LProvince.FirstOrDefault(z => z.Id == rec.IdProvincia);
                    LCasseedili.Add(Tcasseedili);
                }
            }
            return LCasseedili;
        }

        public ObservableCollection<Province> GetProvince()
        {
            return LProvince;
        }
        public ObservableCollection<Casseedili> GetCasseedili()
        {
            return CaricaCasseedili();
        }

        /// <summary>
        /// Inserts or updates by Id. When no row has the item's Id, a new record is added first,
        /// then the model's properties are copied onto it.
        /// </summary>
        public void AggiornaCasseedili(Casseedili TCasseedili)
        {
            using (var db = new LibreriaDBContext())
            {
                var rec = db.casseedili.FirstOrDefault(z => z.Id == TCasseedili.Id);
                if (rec == null)
                {
                    rec = new Libreria.Model.casseedili();
                    db.Add(rec);
                }
                GestioneDB.CopiaProprieta(TCasseedili, rec);
                // Provincia must be set because its Id becomes the stored IdProvincia. A null
                // Provincia throws here before anything is saved.
                rec.IdProvincia = TCasseedili.Provincia.Id;
                db.SaveChanges();
                // The saved record's Id is written back, so a newly inserted item can later be
                // updated or deleted through the same object.
                TCasseedili.Id = rec.Id;
            }
        }

        public void CancellaCasseedili(Casseedili TCasseedili)
        {
            using (var db = new LibreriaDBContext())
            {
                var rec = db.casseedili.FirstOrDefault(z => z.Id == TCasseedili.Id);
                // A missing record is ignored, so deleting an item twice, or one that was never
                // saved, does nothing.
                if (rec != null)
                {
                    db.Remove(rec);
                    db.SaveChanges();
                }
            }
        }

        private ObservableCollection<Casseedilicontributi> CaricaCasseediliContributi(int IdCassaedile)
        {
            ObservableCollection<Casseedilicontributi> LCasseedilicontributi = new ObservableCollection<Casseedilicontributi>();
            Casseedilicontributi Tcasseedilicontributi;
            using (var db = new LibreriaDBContext())
            {
                var tcasseedilicontributi = db.casseedilicontributi.Where(z => z.casseedili.Id == IdCassaedile);
                foreach (var rec in tcasseedilicontributi)
                {
                    Tcasseedilicontributi = new Casseedilicontributi();
                    GestioneDB.CopiaProprieta(rec, Tcasseedilicontributi);
                    // The fund is looked up in LCasseedili, not in the database, so CassaEdile is
                    // null unless GetCasseedili has already loaded that fund.
                    Tcasseedilicontributi.CassaEdile = LCasseedili.FirstOrDefault(z => z.Id == rec.IdCasseEdili);
                    LCasseedilicontributi.Add(Tcasseedilicontributi);
                }
            }
            return LCasseedilicontributi;
        }

        public ObservableCollection<Casseedilicontributi> GetCasseediliContributi(int IdCassaedile)
        {
            return CaricaCasseediliContributi(IdCassaedile);
        }
        public void AggiornaCasseediliContributi(Casseedilicontributi TCasseediliContributi)
        {
            using (var db = new LibreriaDBContext())
            {
                var rec = db.casseedilicontributi.FirstOrDefault(z => z.Id == TCasseediliContributi.Id);
                if (rec == null)
                {
                    rec = new Libreria.Model.casseedilicontributi();
                    db.Add(rec);
                }
                GestioneDB.CopiaProprieta(TCasseediliContributi, rec);
                // CassaEdile must be set, because the link to the fund is taken from bridator Id.
                rec.IdCasseEdili = TCasseediliContributi.CassaEdile.Id;
                db.SaveChanges();
                TCasseediliContributi.Id = rec.Id;
            }
        }

        public void CancellaCasseediliContributi(Casseedilicontributi TCasseediliContributi)
        {
            using (var db = new LibreriaDBContext())
            {
                var rec = db.casseedilicontributi.FirstOrDefault(z => z.Id == TCasseediliContributi.Id);
                if (rec != null)
                {
                    db.Remove(rec);
                    db.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Builds each account by hand from Id, IdCassaEdile and Iban only. It returns inside the
        /// using block after the loop has read every row.
        /// </summary>
        internal ObservableCollection<Casseediliconticorrenti> GetContiCorrenti(int idcassaedile)
        {
            ObservableCollection<Casseediliconticorrenti> contiCorrenti = new ObservableCollection<Casseediliconticorrenti>();
            using (var db = new LibreriaDBContext())
            {
                var conticorrenti = db.casseediliconticorrenti.Where(x => x.IdCassaEdile == idcassaedile);
                foreach (var item in conticorrenti)
                {
                    contiCorrenti.Add(new Casseediliconticorrenti()
                    {
                        Id = item.Id,
                        IdCassaEdile = (int)item.IdCassaEdile,
                        Iban = item.Iban
                    });
                }
                return contiCorrenti;
            }
        }

        public void AggiornaContoCorrente(Casseediliconticorrenti conto)
        {
            using (var db = new LibreriaDBContext())
            {
                var conticorrenti = db.casseediliconticorrenti.FirstOrDefault(x => x.Id == conto.Id);
                if (conticorrenti == null)
                {
                    conticorrenti = new Libreria.Model.casseediliconticorrenti();
                    // The fund link is set only on insert. For an existing account, only Iban
                    // changes.
                    conticorrenti.IdCassaEdile = conto.IdCassaEdile;
                    db.Add(conticorrenti);
                }
                conticorrenti.Iban = conto.Iban;
                db.SaveChanges();
            }
        }
        public void CancellaContoCorrente(Casseediliconticorrenti conto)
        {
            using (var db = new LibreriaDBContext())
            {
                var conticorrenti = db.casseediliconticorrenti.FirstOrDefault(x => x.Id == conto.Id);
                if (conticorrenti != null)
                {
                    db.Remove(conticorrenti);
                    db.SaveChanges();
                }
            }
        }

        internal ObservableCollection<Casseediliminimi> GetMinimiConvenzionali(int idcassaedile)
        {
            ObservableCollection<Casseediliminimi> minimi = new ObservableCollection<Casseediliminimi>();
            using (var db = new LibreriaDBContext())
            {
                var tminimi = db.casseediliminimi.Where(x => x.IdCassaEdile == idcassaedile);
                foreach (var minimo in tminimi)
                {
                    Casseediliminimi minimoconvenzionale = new Casseediliminimi();
                    // Properties are copied as they are, and no navigation link is resolved, as is
                    // done for funds and contributions.
                    GestioneDB.CopiaProprieta(minimo, minimoconvenzionale);
                    minimi.Add(minimoconvenzionale);
                }
                return minimi;
            }
        }

        internal void CancellaMinimoConvenzionale(int idminimo)
        {
            using (var db = new LibreriaDBContext())
            {
                // Removal and save run on the same context, through GestioneDB.Salvadati. Nothing
                // happens when no row has idminimo.
                var tminimi = db.casseediliminimi.Where(x => x.Id == idminimo).FirstOrDefault();
                if (tminimi != null)
                {
                    db.Remove(tminimi);
                    GestioneDB.Salvadati(db);
                }
            }
        }

        internal void AggiornaMinimoConvenzionale(Casseediliminimi MinimoConvenzionaleCorrente)
        {
            using (var db = new LibreriaDBContext())
            {
                var tminimi = db.casseediliminimi.Where(x => x.Id == MinimoConvenzionaleCorrente.Id).FirstOrDefault();
                if (tminimi == null)
                {
                    tminimi = new Libreria.Model.casseediliminimi();
                    db.Add(tminimi);
                }
                GestioneDB.CopiaProprieta(MinimoConvenzionaleCorrente, tminimi);
                // The record's Id is not copied back to MinimoConvenzionaleCorrente after saving,
                // as it is for funds and contributions.
                GestioneDB.Salvadati(db);
            }
        }

    }
}
