/*
 * Properties fall into groups: the day and OraMezzanotte; the active Gpcodiciorario with sw flags
 * and punch counters; the employee and one chosen variant; two punch pairs; candidate schedules
 * with minute differences; and DateTime endpoints. The eight punch-pair properties mirror
 * Gpdatigiornalieri's properties of the same names and TimeSpan? type. Collections and object
 * references start null because nothing initializes them. The four DataOra* values are
 * non-nullable DateTime, so they read DateTime.MinValue until set.
 */
using System.Collections.ObjectModel;

namespace GPCalcoloDati.Model
{
    /// <summary>
    /// Working state for one employee's daily calculation; the calculation code fills and reads
    /// these values, and the class holds no logic of bridator own.
    /// </summary>
    public class ParametriCalcolo
    {
        public DateTime DataOdierna { get; set; }
        public TimeSpan OraMezzanotte { get; set; }

        // codice orario
        public Gpcodiciorario CodiceOrario { get; set; }
        public int Uscita { get; set; }

        // booleani di calcolo
        public bool swTimbra { get; set; }
        public bool swRichiestaTimbratura { get; set; }
        public bool swFestiva { get; set; }
        public bool swGiustificativoAssenze { get; set; }

        public int NumeroTimbratura { get; set; }
        public int TotaleTimbratureCodiceOrario { get; set; }
        public int TotaleTimbratureDGDatigiornalieri { get; set; }

        public bool swCodiceOrarioAlternativo { get; set; }

        public Dipendenti Dipendente { get; set; }
        public DipendentiVarianti DipendenteVariante { get; set; }

        #region Coppie di ingresso-uscita
        // coppia ingresso/uscita 1
        public TimeSpan? OraIngressoTimbratura1 { get; set; }
        public TimeSpan? OraIngressoCalcolata1 { get; set; }
        public TimeSpan? OraUscitaTimbratura1 { get; set; }
        public TimeSpan? OraUscitaCalcolata1 { get; set; }
        // coppia ingresso/uscita 2
        public TimeSpan? OraIngressoTimbratura2 { get; set; }
        public TimeSpan? OraIngressoCalcolata2 { get; set; }
        public TimeSpan? OraUscitaTimbratura2 { get; set; }
        public TimeSpan? OraUscitaCalcolata2 { get; set; }
        #endregion

        /// <summary>
        /// Null until assigned; each entry pairs a Gpcodiciorario with three minute differences.
        /// </summary>
        public ObservableCollection<ParametriCalcoloDifferenzaCodiciOrario> ParametriCalcoloDifferenzaCodiciOrario { get; set; }
        public Gpcodiciorario CodiceOrarioPrecedenteVerifica { get; set; }

        public TimeSpan? OreGiustificativiAssenze { get; set; }

        public DateTime DataOraIngressoCalcolata { get; set; }
        public DateTime DataOraUscitaCalcolata { get; set; }

        public DateTime DataOraIngressoCodiceOrario { get; set; }
        public DateTime DataOraUscitaCodiceOrario { get; set; }

        public bool swCalcolaTolleranzeArrotondamenti { get; set; }
    }
}
