/*
 * Clears everything a previous calculation stored for one payslip so it can be recalculated:
 * dependent rows in many tables are deleted, while advances, family-allowance rows and attendance
 * records are only unlinked by nulling their payslip id. All changes are queued on one database
 * context and written by a single save call at the end, whose outcome becomes the return value.
 * For one licence value the agricultural DMAG days of the payslip's month are also zeroed.
 */
using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;

namespace CalcoloCedolini.DataAccess;

/// <summary>
/// Effettua il calcolo del cedolino in forma nativa
/// </summary>
public partial class CalcoloCedoliniProvider
{
    #region Metodi di cancellazione

    /// <summary>
    /// Cancella i dati dei cedolini precendenti
    /// </summary>
    /// <param name="idcedolino">Id del cedolino</param>
    /// <returns>
    /// Vero se la cancellazione dei record preventivi è avvenuta con successo<br/>
    /// Falso se si è verificato un errore
    /// </returns>
    private bool CancellaDatiCedolino(int idcedolino)
    {
        // Removals and edits below are only tracked by this context; nothing reaches the database
        // until the final save.
        using(LibreriaDBContext? dt = new LibreriaDBContext())
        {
            // cancellazione degli eventuali raportini associati, deve precedere quella dei cedolini
            foreach (Libreria.Model.rapportilavororatei? record in dt.rapportilavororatei.Where(z => z.IdRiferimento == idcedolino))
                dt.Remove(record);

            //cancellazione dati preventivi
            foreach (Libreria.Model.cedolinieventicalcoli? record in dt.cedolinieventicalcoli.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinicorpo? record in dt.cedolinicorpo.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinienti? record in dt.cedolinienti.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinieventiedilizia? record in dt.cedolinieventiedilizia.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedoliniratei? record in dt.cedoliniratei.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinipiede? record in dt.cedolinipiede.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinitfr? record in dt.cedolinitfr.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinivaloripaga? record in dt.cedolinivaloripaga.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinidmag? record in dt.cedolinidmag.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinicommesse? record in dt.cedolinicommesse.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            // Advances are kept and detached from the payslip rather than deleted, so they survive
            // a recalculation.
            foreach (Libreria.Model.acconticedolini? record in dt.acconticedolini.Where(z => z.IdCedolini == idcedolino))
                record.IdCedolini = null;

            // Only family-allowance rows of type "C" or "A" (handled here and in the next loop)
            // are detached; rows with any other type stay linked to the payslip.
            foreach (Libreria.Model.cedolinianf? record in dt.cedolinianf.Where(z => z.IdCedolini == idcedolino && z.Tipo == "C"))
                record.IdCedolini = null;

            foreach (Libreria.Model.cedolinianf? record in dt.cedolinianf.Where(z => z.IdCedolini == idcedolino && z.Tipo == "A"))
                record.IdCedolini = null;

            // Attendance records are kept and only unlinked from the payslip.
            foreach (Libreria.Model.presenze? record in dt.presenze.Where(x => x.IdCedolini == idcedolino))
                record.IdCedolini = null;

            // Runs only when the usage licence equals "311"; for other licences the agricultural
            // days are left untouched.
            if(InfoGlobali.LicenzaUso == "311")
            {   //se voci escluse agricolo deriverebbero da un gestionale agricolo, dove può non esserci rlv
                //va comunque azzerato il campo giorni dmag per evitare che somma a quello del gestionale agricolo
                var cedfin = dt.cedolini.Join(dt.cedolinitipi, Tced => Tced.IdCedoliniTipi, tcedcomp => tcedcomp.Id, (Tced, tcedcomp) => new { Tced, tcedcomp }).Where(h => h.Tced.Id == idcedolino).Select(h => new { h.Tced.IdRapportoLavoroVarianti, h.tcedcomp.MeseCompetenza }).FirstOrDefault();
                // Finds the employment-relationship variant of the payslip, taken from the
                // payslip/type join above.
                var recordrlv = dt.rapportilavorovarianti.FirstOrDefault(z => z.Id == cedfin.IdRapportoLavoroVarianti);
                // Nothing is zeroed if the variant is not found or its agricultural-days
                // navigation is null.
                if (recordrlv is not null && recordrlv.giorniagricoli is not null)
                {
                    // MeseCompetenza holds year and month as YYYYMM; for 202403 the year is
                    // Truncate(202403 / 100.0) = 2024.
                    short annoga = (short)Math.Truncate(cedfin.MeseCompetenza / 100d);
                    // The month is the last two digits, e.g. 202403 % 100 = 3.
                    byte mesega = (byte)(cedfin.MeseCompetenza % 100);
                    // At most one agricultural-days row is matched, for that year, month and
                    // variant; if none exists nothing changes.
                    var gga=dt.giorniagricoli.FirstOrDefault(z => z.Anno == annoga && z.Mese == mesega && z.IdRapportoLavoroVarianti == recordrlv.Id);
                    if (gga is not null) gga.GiorniDmag = 0;
                }
            }

            foreach (Libreria.Model.cedolinivociescluse? record in dt.cedolinivociescluse.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            foreach (Libreria.Model.cedolinibancaore? record in dt.cedolinibancaore.Where(z => z.IdCedolini == idcedolino))
                dt.Remove(record);

            // The result is exactly what GestioneDB.Salvadati returns for the single save of all
            // changes queued above.
            return GestioneDB.Salvadati(dt) ? true : false;
        }
    }



    #endregion
}
