/*
 * Saves the month and year now selected in InfoGlobali into the current user's row in the system
 * database. No row is updated when the user code does not match for this licence, which is read
 * once when the provider is built.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Main.Model;
using System;
using System.Linq;

namespace Main.DataAccess
{
    internal class CambioMeseProvider
    {
        #region Costruttore

        public CambioMeseProvider()
        {
        }

        #endregion

        #region Metodi e Funzioni

        public void AggiornaUtenti()
        {
            using (LibreriaSystemContext DBS = new LibreriaSystemContext())
            {
                utenti q = DBS.utenti.FirstOrDefault(c => c.LicenzaUso == LicenzaUso && c.Codice == InfoGlobali.CodiceUtente);
                if (q != null)
                {
                    q.MeseCorrente = InfoGlobali.MeseCorrente;
                    q.AnnoCorrente = InfoGlobali.AnnoCorrente;
                    DBS.SaveChanges();
                }
            }
        }

        #endregion

        #region Variabili Globali

        private int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

        #endregion
    }
}
