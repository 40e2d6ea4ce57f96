/*
 * Saves the company, activity, month and year now selected in InfoGlobali so they can be restored
 * later. Outside debug mode they go into the current user's row in the system database. In debug
 * mode they go into HKCU registry values instead. In both cases it then shows the company name in
 * the main window's status bar.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Linq;
using System.Windows;

namespace Main.DataAccess
{
    public class CambioAziendaProvider
    {
        #region Costruttore

        public CambioAziendaProvider()
        {
        }

        #endregion

        #region Metodi e Funzioni

        public void AggiornaUtenti()
        {
            MainWindow m;

            if (!InfoGlobali.ModalitaDebug)
            {
                using (LibreriaSystemContext DBS = new LibreriaSystemContext())
                {
                    // No row is updated when the user code does not match for this licence.
                    utenti q = DBS.utenti.FirstOrDefault(c => c.LicenzaUso == LicenzaUso && c.Codice == InfoGlobali.CodiceUtente);
                    if (q != null)
                    {
                        q.IdAziendaCorrente = InfoGlobali.IdAziendaCorrente;
                        q.IdAttivitaCorrente = InfoGlobali.IdAttivitaCorrente;
                        q.MeseCorrente = InfoGlobali.MeseCorrente;
                        q.AnnoCorrente = InfoGlobali.AnnoCorrente;
                        DBS.SaveChanges();
                    }
                }
            }
            else
            {
                // Each value is written as a string under the key returned by
                // Regedit.ChiaveRegistro().
                Regedit.ScriviChiave(Regedit.TipoRegistro.HKCU, Regedit.ChiaveRegistro(), "IdAziendaCorrente", InfoGlobali.IdAziendaCorrente.ToString());
                Regedit.ScriviChiave(Regedit.TipoRegistro.HKCU, Regedit.ChiaveRegistro(), "IdAttivitaCorrente", InfoGlobali.IdAttivitaCorrente.ToString());
                Regedit.ScriviChiave(Regedit.TipoRegistro.HKCU, Regedit.ChiaveRegistro(), "AnnoCorrente", InfoGlobali.AnnoCorrente.ToString());
                Regedit.ScriviChiave(Regedit.TipoRegistro.HKCU, Regedit.ChiaveRegistro(), "MeseCorrente", InfoGlobali.MeseCorrente.ToString());
            }

            // Only the first application window is checked, and the label changes only when that
            // window is a MainWindow.
            m = Application.Current.Windows[0] as MainWindow;
            if (m != null)
                m.sbazienda.Text = InfoGlobali.AziendaCorrente;
        }

        #endregion

        #region Variabili Globali

        /// <summary>
        /// Read once when the object is built, so a later change to InfoGlobali.LicenzaUso is not
        /// seen by this instance.
        /// </summary>
        private int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

        #endregion
    }
}
