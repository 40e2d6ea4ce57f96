/*
 * Reads and writes the dgprocedura row and the cliente row that share the current LicenzaUso,
 * copying their fields into and out of a Model.Dgprocedura. GetDatiProcedura inserts the
 * dgprocedura row when none matches, so it has to run before Aggiorna, which looks both rows up
 * with First and throws if either is missing. Each call opens and disposes its own
 * LibreriaSystemContext, so no tracked entity is shared between the two methods.
 */
using System;
using System.Linq;

namespace DatiProcedura.DataAccess
{
    public class DatiProceduraProvider
    {
        /// <summary>
        /// Licence number used as the filter on both tables, parsed once per instance;
        /// Convert.ToInt32 throws FormatException here if the global string is not numeric.
        /// </summary>
        int LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);

        public DatiProceduraProvider()
        {
            // In debug mode every lookup in this class filters on 9999 instead of the global
            // licence.
            if (Libreria.InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;
        }

        public Model.Dgprocedura GetDatiProcedura()
        {
            using (Libreria.DataContext.LibreriaSystemContext db = new Libreria.DataContext.LibreriaSystemContext())
            {

                // The new Id is the row count plus one: with 3 rows in the table a created row
                // gets Id 4.
                int MaxId = db.dgprocedura.Count();

                Libreria.Model.dgprocedura item = db.dgprocedura.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);
                Model.Dgprocedura itemdarestituire = new Model.Dgprocedura();

                if (item == null)
                {
                    // When no row matches, a row holding only Id and LicenzaUso is saved at once,
                    // so the password rules copied below are whatever the new entity holds.
                    item = new Libreria.Model.dgprocedura();

                    item.Id = MaxId + 1;
                    // The stored licence comes from the global value, not from the LicenzaUso
                    // field, so in debug mode it is not the 9999 used by the lookup above.
                    item.LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);
                    db.dgprocedura.Add(item);
                    db.SaveChanges();
                }

                itemdarestituire.Id = item.Id;
                itemdarestituire.LunghezzaMinimaPassword = item.LunghezzaMinimaPassword;
                itemdarestituire.PasswordLettereMaiuscole = item.PasswordLettereMaiuscole;
                itemdarestituire.PasswordLettereMinuscole = item.PasswordLettereMinuscole;
                itemdarestituire.PasswordNumeri = item.PasswordNumeri;
                itemdarestituire.PasswordCaratteriSpeciali = item.PasswordCaratteriSpeciali;
                itemdarestituire.PasswordMinimoRegole = item.PasswordMinimoRegole;

                // The cliente row is optional here: without it the six cliente fields stay null in
                // the returned model.
                Libreria.Model.cliente datiriga = db.cliente.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);
                if (datiriga != null)
                {
                    itemdarestituire.CodiceInternet = datiriga.CodiceInternet;
                    itemdarestituire.CodiceEdotto = datiriga.CodiceEdotto;
                    itemdarestituire.PasswordInternet = datiriga.PasswordInternet;
                    itemdarestituire.PasswordEdotto = datiriga.PasswordEdotto;
                    itemdarestituire.swPasswordObbligatoria = datiriga.swPasswordObbligatoria;
                    itemdarestituire.swLogAccessi = datiriga.swLogAccessi;
                }

                return itemdarestituire;
            }
        }

        public bool Aggiorna(Model.Dgprocedura itemdarec)
        {
            using (Libreria.DataContext.LibreriaSystemContext db = new Libreria.DataContext.LibreriaSystemContext())
            {
                // First throws InvalidOperationException when nothing matches, so this relies on
                // GetDatiProcedura having created the row.
                Libreria.Model.dgprocedura item = db.dgprocedura.First(x => x.LicenzaUso == LicenzaUso);

                item.LunghezzaMinimaPassword = itemdarec.LunghezzaMinimaPassword;
                item.PasswordLettereMaiuscole = itemdarec.PasswordLettereMaiuscole;
                item.PasswordLettereMinuscole = itemdarec.PasswordLettereMinuscole;
                item.PasswordNumeri = itemdarec.PasswordNumeri;
                item.PasswordCaratteriSpeciali = itemdarec.PasswordCaratteriSpeciali;
                item.PasswordMinimoRegole = itemdarec.PasswordMinimoRegole;

                // This class never creates the cliente row, so saving needs one to exist already
                // for the licence.
                Libreria.Model.cliente datiriga = db.cliente.First(x => x.LicenzaUso == LicenzaUso);
                datiriga.CodiceInternet = itemdarec.CodiceInternet;
                datiriga.CodiceEdotto = itemdarec.CodiceEdotto;
                datiriga.PasswordInternet = itemdarec.PasswordInternet;
                datiriga.PasswordEdotto = itemdarec.PasswordEdotto;
                datiriga.swPasswordObbligatoria = itemdarec.swPasswordObbligatoria;
                datiriga.swLogAccessi = itemdarec.swLogAccessi;

                // Both rows are written in the single save done by Salvadati; bridator result is
                // returned, and Aggiorna in the model does not read it.
                return Libreria.GestioneDB.Salvadati(db);
            }
        }
    }
}
