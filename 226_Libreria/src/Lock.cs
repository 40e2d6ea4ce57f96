using Libreria.DataContext;
using Libreria.Model;

namespace Libreria
{
    /// <summary>
    /// Blocchi logici su tabelle e record, tenuti nella tabella locktabella del database di
    /// sistema: una riga per database, terminale, tabella, record e licenza. Un blocco del
    /// terminale corrente vale come proprio (SelfLocked), uno di un altro terminale come Locked.
    /// </summary>
    public static class Lock
    {
        /// <summary>
        /// L'ultimo blocco di un altro terminale trovato da IsLocked, letto da InfoLock,
        /// GetUtenteLock, GetTerminaleLock e SbloccaLock.
        /// </summary>
        static locktabella ultimolock;

        static int Licenza()
        {
            int.TryParse(InfoGlobali.LicenzaUso, out int licenza);
            return licenza;
        }

        static IQueryable<locktabella> Blocchi(LibreriaSystemContext db, string tabella, int id)
        {
            string database = InfoGlobali.DatabaseCorrente;
            string record = id.ToString();
            int licenza = Licenza();
            return db.locktabella.Where(x => x.NomeDataBase == database && x.NomeTabella == tabella && x.IDRecord == record && x.LicenzaUso == licenza);
        }

        public static StatoLock IsLocked(string tabella, int id = 0)
        {
            using (var db = new LibreriaSystemContext())
            {
                var blocchi = Blocchi(db, tabella, id).ToList();
                if (blocchi.Count == 0) return StatoLock.UnLocked;
                var altro = blocchi.FirstOrDefault(x => x.NomeTerminale != InfoGlobali.NomeTerminale);
                if (altro == null) return StatoLock.SelfLocked;
                ultimolock = altro;
                return StatoLock.Locked;
            }
        }

        public static void LockTable(string tabella, int id = 0)
        {
            using (var db = new LibreriaSystemContext())
            {
                string terminale = InfoGlobali.NomeTerminale;
                if (Blocchi(db, tabella, id).Any(x => x.NomeTerminale == terminale)) return;
                db.locktabella.Add(new locktabella()
                {
                    NomeDataBase = InfoGlobali.DatabaseCorrente,
                    NomeTerminale = terminale,
                    NomeTabella = tabella,
                    IDRecord = id.ToString(),
                    NomeUtente = InfoGlobali.CodiceUtente,
                    DataBlocco = DateTime.Now,
                    LicenzaUso = Licenza()
                });
                db.SaveChanges();
            }
        }

        public static void UnLockTable(string tabella, int id = 0)
        {
            using (var db = new LibreriaSystemContext())
            {
                string terminale = InfoGlobali.NomeTerminale;
                db.locktabella.RemoveRange(Blocchi(db, tabella, id).Where(x => x.NomeTerminale == terminale));
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Toglie tutti i blocchi del terminale corrente sul database corrente.
        /// </summary>
        public static void UnLockAll()
        {
            using (var db = new LibreriaSystemContext())
            {
                string database = InfoGlobali.DatabaseCorrente;
                string terminale = InfoGlobali.NomeTerminale;
                int licenza = Licenza();
                db.locktabella.RemoveRange(db.locktabella.Where(x => x.NomeDataBase == database && x.NomeTerminale == terminale && x.LicenzaUso == licenza));
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Toglie il blocco di un altro terminale trovato per ultimo da IsLocked.
        /// </summary>
        public static void SbloccaLock()
        {
            if (ultimolock == null) return;
            using (var db = new LibreriaSystemContext())
            {
                var l = ultimolock;
                db.locktabella.RemoveRange(db.locktabella.Where(x => x.NomeDataBase == l.NomeDataBase && x.NomeTerminale == l.NomeTerminale && x.NomeTabella == l.NomeTabella && x.IDRecord == l.IDRecord && x.LicenzaUso == l.LicenzaUso));
                db.SaveChanges();
            }
            ultimolock = null;
        }

        public static string GetUtenteLock()
        {
            return ultimolock?.NomeUtente ?? string.Empty;
        }

        public static string GetTerminaleLock()
        {
            return ultimolock?.NomeTerminale ?? string.Empty;
        }

        public static string InfoLock()
        {
            if (ultimolock == null) return string.Empty;
            return "Dati in uso dall'utente " + ultimolock.NomeUtente + " sul terminale " + ultimolock.NomeTerminale + " dal " + ultimolock.DataBlocco.ToString("dd/MM/yyyy HH:mm");
        }
    }

    /// <summary>
    /// Blocchi di un'area intera anziché di un record: il valore è l'id del blocco sulla sua tabella.
    /// </summary>
    public enum AreaLock
    {
        LIBROUNICO = 1,
    }
}
