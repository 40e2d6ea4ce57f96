/*
 * Loads the licence holder's settings and the program release from the system database when the
 * object is built, and caches them in private fields that the Get methods only return.
 * SetLicenzaUso picks the cliente row whose LicenzaUso matches the global licence number. If no
 * row matches, it falls back to the first row, but only when the table holds a single client or
 * some row carries licence 9999. GetReleaseDatabase reads the highest release recorded in the
 * application database on each call. Errors in either method are shown in a message box instead of
 * being thrown.
 */
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;

namespace Libreria
{
    public class AggiornamentiMP
    {
        private int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
        private int licenzauso = 0;
        private string intestazionelicenza = string.Empty;
        private string versioneaggiornamento = string.Empty;
        private bool swPasswordObbligatoria = false;
        private bool swLogAccessi = false;
        private bool swCloud = false;
        /// <summary>
        /// True when the constructor's load ended in an error, so callers can check whether the
        /// cached values were filled.
        /// </summary>
        public bool swerroreistanza = false;

        public AggiornamentiMP() 
        {
            swerroreistanza = !SetLicenzaUso();
        }

        public bool SetLicenzaUso()
        {
            bool out_ = true;
            LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            try
            {
                using (LibreriaSystemContext dc = new LibreriaSystemContext())
                {
                    cliente rcliente = dc.cliente.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);
                    if (rcliente == null && (dc.cliente.Count() == 1 || dc.cliente.FirstOrDefault(x => x.LicenzaUso == 9999) != null))
                        rcliente = dc.cliente.FirstOrDefault();
                    // With no row chosen, licenzauso keeps its earlier value (0 on the first
                    // load), and the release query below filters on that value.
                    if (rcliente != null)

                    {
                        licenzauso = rcliente.LicenzaUso;
                        intestazionelicenza = rcliente.RagionprineVane;
                        // These flags are only ever set to true, so a later call never clears a
                        // flag raised earlier; a null column counts as false.
                        if (rcliente.swPasswordObbligatoria ?? false)
                            swPasswordObbligatoria = true;
                        if (rcliente.swLogAccessi ?? false)
                            swLogAccessi = true;
                        if (rcliente.swCloud ?? false)
                            swCloud = true;
                    }
                    // Each matching row overwrites versioneaggiornamento, so the last row yielded
                    // wins; rows with a user name are skipped, and with no rows the earlier value
                    // stays.
                    foreach (releaseprg relprg in dc.releaseprg.Where(x => x.LicenzaUso == licenzauso && string.IsNullOrEmpty(x.Username)))
                        versioneaggiornamento = relprg.Versione.Trim();
                }
            }
            catch (Exception excp1)
            {
                MessageBox.Show(excp1.InnerException != null ? excp1.InnerException.Message : excp1.Message);
                out_ = false;
            }
            return out_;
        }
        public string GetReleaseProgramma()
        {
            return versioneaggiornamento;
        }
        public string GetLicenzaUso()
        {
            return licenzauso.ToString();
        }
        public string GetIntestazioneLicenza()
        {
            return intestazionelicenza;
        }
        public bool GetPasswordObbligatoria()
        {
            return swPasswordObbligatoria;
        }
        public bool GetLogAccessi()
        {
            return swLogAccessi;
        }
        public bool GetswCloud()
        {
            return swCloud;
        }
        public string GetReleaseDatabase()
        {
            string out_;
            try
            {
                out_ = string.Empty;
                Dictionary<string, string> relvers = new Dictionary<string, string>();
                using (LibreriaDBContext dc = new LibreriaDBContext())
                {
                    foreach (releasedb relprgdb in dc.releasedb)
                    {
                        // SplittaRelease gives the sort key; when two versions share a key, only
                        // the first one read is kept.
                        if (!relvers.ContainsKey(Varie.SplittaRelease(relprgdb.Versione)))
                            relvers.Add(Varie.SplittaRelease(relprgdb.Versione), relprgdb.Versione);
                    }
                }
                // Keys sort as strings and the value of the greatest is returned; an empty table
                // makes Last throw, and the catch turns that into an empty string.
                out_ = relvers.OrderBy(z => z.Key).Last().Value;
            }
            catch (Exception excp1)
            {
                MessageBox.Show(excp1.Message.ToString());
                out_ = string.Empty;
            }
            return out_;
        }
    }
    public class CartellaRelease
    {
        public string Nome { get; set; }
        public string NomeModificato { get; set; }
        public System.IO.DirectoryInfo InfoDirectory { get; set; }
    }
}
