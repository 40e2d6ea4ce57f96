/*
 * Reads and writes the licence's activation data: the customer row, per-terminal access rows, and
 * the active modules with their yearly quantities. Every method takes the licence number from
 * InfoGlobali.LicenzaUso and opens its own short-lived LibreriaSystemContext, so no database state
 * is held between calls. The only state kept is the Attivazione loaded once by the constructor.
 * RegistraModuliAnno also calls the activation web service to refresh the customer's activation
 * code after rewriting that year's modules.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Main.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;

namespace Main.DataAccess
{
    public class AttivazioneProvider
    {
        /// <summary>
        /// Filled by the constructor; it becomes null when the licence has no customer row, so
        /// GetAttivazione callers must handle null.
        /// </summary>
        private Main.Model.Attivazione lAttivazione = new Main.Model.Attivazione();

        public AttivazioneProvider()
        {
            CaricaAttivazione();
        }

        private void CaricaAttivazione()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                cliente cliente = DB.cliente.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);
                if (cliente == null)
                {
                    lAttivazione = null;
                    return;
                }

                // Counts every access row of the licence. In the default unchecked context the
                // Byte cast keeps only the low 8 bits, so 300 rows would be stored as 44.
                lAttivazione.NrAccessi = (Byte)DB.accessi.Where(c => c.LicenzaUso == LicenzaUso).Count();
            }
            return;
        }

        public Main.Model.Attivazione GetAttivazione()
        {
            return lAttivazione;
        }

        /// <summary>
        /// Looks up the row for this terminal with the name compared case-insensitively, and
        /// returns null if it is missing. When it is found, it also copies the terminal's backup
        /// path and default warehouse into InfoGlobali as a side effect.
        /// </summary>
        public Accessi GetAccessi()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            accessi acc;
            Accessi item = null;

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                acc = DB.accessi.FirstOrDefault(c => c.LicenzaUso == LicenzaUso && c.Id.ToUpper() == InfoGlobali.NomeTerminale.ToUpper());

                if (acc != null)
                {
                    item = new Accessi();
                    item.Id = acc.Id;
                    item.Utente = acc.Utente;
                    item.UltimoAccesso = acc.UltimoAccesso;
                    InfoGlobali.PercorsoCopie = acc.PercorsoCopie;
                    InfoGlobali.IdDepositoPredefinito = acc.IdDepositoPredefinito;
                }
            }
            return item;
        }

        /// <summary>
        /// Inserts the row when no row for this licence has the same Id, then sets Utente and
        /// UltimoAccesso either way. A single SaveChanges commits both the insert and the update.
        /// </summary>
        public void AggiornaAccessi(Accessi acc)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                accessi a = DB.accessi.FirstOrDefault(c => c.LicenzaUso == LicenzaUso && c.Id == acc.Id);
                if (a == null)
                {
                    a = new accessi();
                    a.LicenzaUso = LicenzaUso;
                    a.Id = acc.Id;
                    a.UltimoAccesso = acc.UltimoAccesso;
                    DB.accessi.Add(a);
                }
                a.Utente = acc.Utente;
                a.UltimoAccesso = acc.UltimoAccesso;
                DB.SaveChanges();
            }
        }

        /// <summary>
        /// Clears the user name recorded on this terminal's row. It does nothing in debug mode or
        /// for administrators, and nothing when the terminal has no row.
        /// </summary>
        public void AggiornaAccessi()
        {
            if (InfoGlobali.ModalitaDebug)
                return;

            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            if (InfoGlobali.IsAmministratore())
                return;

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                accessi a = DB.accessi.FirstOrDefault(c => c.LicenzaUso == LicenzaUso && c.Id.ToUpper() == InfoGlobali.NomeTerminale.ToUpper());
                if (a != null)
                {
                    a.Utente = "";
                    DB.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Replaces the given year's module quantities with the list from the web, then downloads a
        /// new activation code. The old rows are deleted and saved first, so each new row is
        /// inserted after they are gone.
        /// </summary>
        internal void RegistraModuliAnno(int anno, List<ModuliAnno> listamoduliannoweb)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                foreach (moduliattivianno m in DB.moduliattivianno.Include("moduliattivi").Where(x => x.moduliattivi.LicenzaUso == LicenzaUso && x.Anno == anno).ToList())
                    DB.moduliattivianno.Remove(m);

                DB.SaveChanges();

                foreach (ModuliAnno item in listamoduliannoweb)
                {
                    // An existing moduliattivi row is reused as it stands, and its DataScadenza is
                    // not changed to the incoming one. A new row is saved at once so that d.Id
                    // holds its key before the yearly row points to it.
                    moduliattivi d = DB.moduliattivi.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && x.IdModulo == item.IdModulo);
                    if (d == null)
                    {
                        d = new moduliattivi()
                        {
                            IdModulo = item.IdModulo,
                            LicenzaUso = LicenzaUso,
                            DataScadenza = item.DataScadenza,
                        };
                        DB.moduliattivi.Add(d);
                        DB.SaveChanges();
                    }
                    var n = new moduliattivianno()
                    {
                        IdModuliAttivi = d.Id,
                        Anno = anno,
                        Quantita = item.Quantita,
                        DataScadenza = item.DataScadenza,
                    };

                    // The checksum is Base64 of the UTF-8 text made from module id, short date and
                    // quantity joined together. For example, module 5 with quantity 3 encodes "5"
                    // + date text + "3". ToShortDateString follows the current culture, so the
                    // same data gives different checksums under different date formats.
                    string d1 = item.IdModulo.ToString() + n.DataScadenza.ToShortDateString() + n.Quantita.ToInt().ToString();
                    byte[] encode = Encoding.UTF8.GetBytes(d1);

                    n.CheckSum = Convert.ToBase64String(encode);

                    DB.moduliattivianno.Add(n);

                    DB.SaveChanges();
                }

                // First throws if the licence has no customer row. Also, the module rows are
                // already saved at this point whatever the web service answers.
                cliente c = DB.cliente.First(x => x.LicenzaUso == LicenzaUso);
                WSAttivazioniSoapClient client = EndPoints.CreaIstanzaWSAttivazioni();
                LibreriaWS.WSAttivazioni.Attivazione a1 = client.ScaricaAttivazioneSoftware(LicenzaUso.ToString(), c.SerialeAttivazione);
                // If the service reports an error, the stored activation code is left unchanged.
                if (!string.IsNullOrEmpty(a1.Errore))
                {
                    return;
                }
                c.Attivazione = a1.Codice;
                DB.SaveChanges();
            }
        }

        /// <summary>
        /// Lists the licence's active modules, excluding module Id 1. Each module's expiry comes
        /// from the first of its moduliattivi rows for this licence.
        /// </summary>
        internal ObservableCollection<ModuliAttivi> GetModuli()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            ObservableCollection<ModuliAttivi> listamoduli = new ObservableCollection<ModuliAttivi>();
            ModuliAttivi m;

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                foreach (moduli d in DB.moduli.Include("moduliattivi").Where(x => x.Id != 1 && x.moduliattivi.Count(z => z.LicenzaUso == LicenzaUso) != 0))
                {
                    m = new ModuliAttivi()
                    {
                        IdModulo = d.Id,
                        DataScadenza = d.moduliattivi.FirstOrDefault(z => z.LicenzaUso == LicenzaUso).DataScadenza
                    };
                    listamoduli.Add(m);
                }
            }
            return listamoduli;
        }

        /// <summary>
        /// Returns every yearly row of the licence across all years, with the module id taken from
        /// its parent moduliattivi row.
        /// </summary>
        internal ObservableCollection<ModuliAttiviAnno> GetModuliAnno()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            ObservableCollection<ModuliAttiviAnno> listamoduli = new ObservableCollection<ModuliAttiviAnno>();
            ModuliAttiviAnno m;

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                foreach (moduliattivianno d in DB.moduliattivianno.Include("moduliattivi").Where(x => x.moduliattivi.LicenzaUso == LicenzaUso))
                {
                    m = new ModuliAttiviAnno()
                    {
                        Anno = d.Anno,
                        IdModulo = d.moduliattivi.IdModulo,
                        DataScadenza = d.DataScadenza,
                        Quantita = d.Quantita
                    };
                    listamoduli.Add(m);
                }
            }
            return listamoduli;
        }

        /// <summary>
        /// The customer row is found with the licenzauso argument, while the module rows are
        /// deleted and recreated under InfoGlobali.LicenzaUso. A numerocedolinanno of 0 is stored
        /// as null.
        /// </summary>
        internal void AggiornaDatiCliente(int licenzauso, string ragionprinevane, byte numeropostazioni, string attivazione, int numerocedolinanno, List<Libreria.Model.moduli> listamoduli)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                cliente c = DB.cliente.First(x => x.LicenzaUso == licenzauso);
                c.LicenzaUso = licenzauso;
                c.RagionprineVane = ragionprinevane;
                c.NrPostazioni = numeropostazioni;
                c.Attivazione = attivazione;

                if (numerocedolinanno == 0)
                    c.NumeroCedoliniAnno = null;
                else
                    c.NumeroCedoliniAnno = numerocedolinanno;

                // Clears DataScadenza on every module except Id 1, with no licence filter. The
                // change is committed by the first SaveChanges that follows.
                foreach (moduli m in DB.moduli)
                    if (m.Id != 1)
                        m.DataScadenza = null;

                // Deletes the licence's module rows one at a time, saving after each, until the
                // query finds none.
                while (DB.moduliattivi.FirstOrDefault(x => x.LicenzaUso == LicenzaUso) != null)
                {
                    DB.moduliattivi.Remove(DB.moduliattivi.First(x => x.LicenzaUso == LicenzaUso));
                    DB.SaveChanges();
                }

                // Only modules with an expiry get a new moduliattivi row, and they are all saved
                // together at the end.
                foreach (Libreria.Model.moduli m in listamoduli.Where(x => x.DataScadenza != null))
                {
                    Libreria.Model.moduliattivi item = new moduliattivi();
                    item.IdModulo = m.Id;
                    item.LicenzaUso = LicenzaUso;
                    item.DataScadenza = (DateTime)m.DataScadenza;

                    DB.moduliattivi.Add(item);
                }
                DB.SaveChanges();
            }
        }

        /// <summary>
        /// Overwrites the stored activation code of the current licence's customer. First throws if
        /// that customer row does not exist.
        /// </summary>
        internal void AggiornaAttivazioneCliente(string esatto)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            using (LibreriaSystemContext DB = new LibreriaSystemContext())
            {
                cliente c = DB.cliente.First(x => x.LicenzaUso == LicenzaUso);
                c.Attivazione = esatto;
                DB.SaveChanges();
            }
        }
    }
}
