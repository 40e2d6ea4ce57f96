/*
 * Stores the cash register's receipt data for a source document in the datirt table, keyed by a
 * source name and a source id. The response-based AggiornaDatiRT looks up the row with LeggiRT and
 * fills in the print time, receipt number and closure number. It then hands the record to the
 * entity-based AggiornaDatiRT, which inserts or updates it. CancellaDatiRT deletes the row for a
 * source. Each method opens and disposes its own LibreriaDBContext, so an entity passed from one
 * method to another is not tracked across calls.
 */
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Linq;
using LibreriaModelStampe.Model;

namespace LibreriaStampe.RegistratoreCassa
{
    public static class DatiRT
    {
        public static void AggiornaDatiRT(String provenienza, int idprovenienza, DateTime datadocumento, int sezionale, RispostaRT rispostart)
        {
            // Nothing is written when the response carries no receipt number (null or zero), so a
            // reply without a receipt number leaves any existing record unchanged.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(rispostart.NrScontrino))
            {
                //--leggo il dato tuple se esiste
                Libreria.Model.datirt datirt = LeggiRT(provenienza, idprovenienza);

                //--creo /aggiorno il dati tuple
                if (datirt == null)
                {
                    // No row exists for this source, so a new one with Id 0 is built; the save
                    // step treats Id 0 as an insert.
                    datirt = new Libreria.Model.datirt();
                    datirt.Provenienza = provenienza;
                    datirt.IdProvenienza = idprovenienza;
                }

                if (!String.IsNullOrEmpty(rispostart.DataScontrino))
                {
                    var strdata = rispostart.DataScontrino;
                    // Reads fixed positions: year 0-3, month 5-6, day 8-9, hour 11-12, minute
                    // 14-15 and second 17-18. The characters at 4, 7, 10, 13 and 16 are skipped,
                    // so any separator is accepted, but a string shorter than 19 characters
                    // throws.
                    datirt.DataOraStampa = new DateTime(Convert.ToInt32(strdata.Substring(0, 4)), Convert.ToInt32(strdata.Substring(5, 2)), Convert.ToInt32(strdata.Substring(8, 2)), Convert.ToInt32(strdata.Substring(11, 2)), Convert.ToInt32(strdata.Substring(14, 2)), Convert.ToInt32(strdata.Substring(17, 2)));
                }
                else
                {
                    datirt.DataOraStampa = datadocumento;
                }

                // A receipt code already on the record is kept and only an empty or zero one is
                // taken from the response, while the receipt and closure numbers below are
                // overwritten every time.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(datirt.CodiceScontrino)) datirt.CodiceScontrino = rispostart.CodiceScontrino;
                datirt.NumeroScontrino = Convert.ToInt32(rispostart.NrScontrino);
                datirt.NumeroChiusura = Convert.ToInt32(rispostart.NrChiusura);

                AggiornaDatiRT(datirt);
            }
        }

        /// <summary>
        /// Returns the first row for the source pair, or null when none exists; the context is
        /// disposed before the caller uses the entity.
        /// </summary>
        public static Libreria.Model.datirt LeggiRT(string provenienza, int idprovenienza)
        {
            Libreria.Model.datirt datirt = null;
            using var dbcontex = new LibreriaDBContext();
            datirt = dbcontex.datirt.FirstOrDefault(x => x.Provenienza == provenienza && x.IdProvenienza == idprovenienza);
            return datirt;
        }

        public static void AggiornaDatiRT(Libreria.Model.datirt datirt)
        {
            //con questa procedura salvo i dati RT e ne ritorno l'ID
            using var dbcontex = new LibreriaDBContext();
            Libreria.Model.datirt datirtaggiorna = new Libreria.Model.datirt();
            // A non-zero Id must exist in the table, because First throws when nothing matches;
            // the caller's values are then copied onto the tracked row.
            if (datirt.Id != 0) datirtaggiorna = dbcontex.datirt.First(x => x.Id == datirt.Id);
            Libreria.GestioneDB.CopiaProprieta(datirt, datirtaggiorna);

            if (datirtaggiorna.Id == 0) dbcontex.datirt.Add(datirtaggiorna);
            Boolean swSalvato = Libreria.GestioneDB.Salvadati(dbcontex);
            if (swSalvato)
            {
                if (datirtaggiorna.Id == 0)
                {
                    dbcontex.datirt.Remove(datirtaggiorna);
                    dbcontex.SaveChanges();
                    dbcontex.datirt.Add(datirtaggiorna);
                    dbcontex.SaveChanges();
                }
            }
            // Writes the stored row's Id back to the caller's object, so a later call with the
            // same object takes the update path.
            datirt.Id = datirtaggiorna.Id;
        }

        public static void CancellaDatiRT(string provenienza, int idprovenienza)
        {
            using var dbcontex = new LibreriaDBContext();
            // Only the first matching row is removed; when nothing matches, nothing is saved.
            Libreria.Model.datirt datirt = dbcontex.datirt.FirstOrDefault(x => x.Provenienza == provenienza && x.IdProvenienza == idprovenienza);
            if (datirt != null)
            {
                dbcontex.datirt.Remove(datirt);
                dbcontex.SaveChanges();
            }
        }
    }
}
