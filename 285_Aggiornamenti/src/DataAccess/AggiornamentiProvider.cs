/*
 * Lists and deletes program release records for the current usage licence, which becomes 9999 in
 * debug mode. Rows with an empty Username are the licence-wide release history, and rows with a
 * Username are user-specific copies. ListaAggiornamentiFatti returns that history newest first.
 * CancellaUltimoAggiornamento deletes the newest history row, moves the user rows of that version
 * back to the previous version, then passes the deleted version to
 * Libreria.Aggiornamenti.CancellaAggiornamentoDB and the activation web service.
 */
using Aggiornamenti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.Model;
using Libreria;
using Libreria.DataContext;
using System.Windows;
using LibreriaWS;

namespace Aggiornamenti.DataAccess
{
    public class AggiornamentiProvider
    {
        public AggiornamentiProvider()
        {
        }

        public ObservableCollection<Aggiornamenti.Model.Aggiornamenti> ListaAggiornamentiFatti()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug == true) LicenzaUso = 9999;
            if (InfoGlobali.ModalitaDebug == true) LicenzaUso = 9999;

            ObservableCollection<Aggiornamenti.Model.Aggiornamenti> ListaAggiornamenti = new ObservableCollection<Aggiornamenti.Model.Aggiornamenti>();

            Aggiornamenti.Model.Aggiornamenti agg;

            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                foreach (releaseprg r in db.releaseprg.Where(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty(x.Username)))
                {
                    agg = new Aggiornamenti.Model.Aggiornamenti();
                    agg.Release = r.Versione.Trim();
                    // Each matching row needs an installation date, because .Value throws when
                    // DataInstallazione is null.
                    agg.DataRilascio = r.DataInstallazione.Value;
                    ListaAggiornamenti.Add(agg);
                }
            }

            // Sorting happens in memory after all rows are loaded, so the newest DataRilascio
            // comes first.
            ObservableCollection<Aggiornamenti.Model.Aggiornamenti> ListaResult = new ObservableCollection<Aggiornamenti.Model.Aggiornamenti>(ListaAggiornamenti.OrderByDescending(o => o.DataRilascio));
            return ListaResult;

        }

        internal void CancellaUltimoAggiornamento()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            if (InfoGlobali.ModalitaDebug == true) LicenzaUso = 9999;

            var ultimarelease = string.Empty;
            var idultimarelease = 0;
            var releasealto = string.Empty;

            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                // The newest row sets ultimarelease and its Id, and the next row sets releasealto
                // before the loop stops. For example, with 3.2 and then 3.1, 3.2 is deleted and
                // 3.1 becomes the fallback. With one row, releasealto stays empty; with none,
                // idultimarelease stays 0.
                foreach (releaseprg r in db.releaseprg.Where(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty(x.Username)).OrderByDescending(o => o.DataInstallazione))
                {
                    if (string.IsNullOrEmpty(ultimarelease))
                    {
                        ultimarelease = r.Versione;
                        idultimarelease = r.Id;
                    }
                    else
                    {
                        releasealto = r.Versione;
                        break;
                    }
                }

                var result = db.releaseprg.Where(x => x.Id == idultimarelease).FirstOrDefault();
                if (result != null)
                {
                    db.releaseprg.Remove(result);
                    db.SaveChanges();
                }


                // User rows that still carry the deleted version are reassigned to releasealto,
                // which is empty when no earlier release exists.
                foreach (releaseprg r in db.releaseprg.Where(x => x.LicenzaUso == LicenzaUso && x.Versione == ultimarelease && !string.IsNullOrEmpty(x.Username)))
                {
                    r.Versione = releasealto;
                }

                db.SaveChanges();
            }

            // Runs only after both SaveChanges calls have finished, using the version that was
            // just deleted.
            Libreria.Aggiornamenti.CancellaAggiornamentoDB(ultimarelease);

            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient wSAttivazione = EndPoints.CreaIstanzaWSAttivazioni();
            wSAttivazione.RegistraAggiornamentiCliente(LicenzaUso, ultimarelease, "C");
        }
    }
}
