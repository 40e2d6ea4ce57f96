using System;
using System.Linq;

using Libreria;
using Libreria.DataContext;

namespace LibreriaContabilita.DataAccess
{
    /// <summary>
    /// Read helpers on the accounting entries of the current company. Each method opens its own
    /// LibreriaDBContext.
    /// </summary>
    public static class MovimentiProvider
    {
        /// <summary>
        /// The registration date of the last entry printed on the stamped journal for the year, as
        /// the journal print stores it (aziendedatiannuali.GiornaleBollatoDataRegistrazione of the
        /// current company). Null when the year has no annual data or nothing was printed yet.
        /// </summary>
        public static DateTime? GetUltimoBollato(int esercizio)
        {
            using (LibreriaDBContext DNRoc = new LibreriaDBContext())
            {
                return DNRoc.aziendedatiannuali
                    .Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == esercizio)
                    .Select(x => x.GiornaleBollatoDataRegistrazione)
                    .FirstOrDefault();
            }
        }

        /// <summary>
        /// The registration date of the latest entry of the activity in the year, proposed as the
        /// date of the next entry. With no entry in the year it is today, the date proposed
        /// otherwise.
        /// </summary>
        public static DateTime UltimaRegistrazione(int esercizio, int idattivita)
        {
            using (LibreriaDBContext DNRoc = new LibreriaDBContext())
            {
                DateTime? ultima = DNRoc.primanota
                    .Where(x => x.IdAttivita == idattivita && x.Esercizio == esercizio)
                    .Select(x => (DateTime?)x.DataRegistrazione)
                    .Max();
                return ultima ?? DateTime.Today;
            }
        }
    }
}
