/*
 * Holds attendance settings: a terminal number, options, seventeen CodPres codes, times of day,
 * export type and path, and Saturday and Sunday flags. It links to gpparametriterminale and
 * gprapportilavoro rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgpresenze
    /// </summary>
    public class dgpresenze
    {
        public int Id { get; set; }
        /// <summary>Null on the company's general row; set on an employee's own row.</summary>
        public int? IdRapportiLavoro { get; set; }
        public int? Terminale { get; set; }
        public bool? swStatisticheDecimali { get; set; }
        public bool? swAcquisizioneMultiFile { get; set; }
        /// <summary>
        /// The seventeen CodPres fields from here through CodPresPerRiposoSettimanale are plain
        /// nullable ints with no navigation. Nothing in this class checks them against an existing
        /// code.
        /// </summary>
        public int? CodPresAssenza { get; set; }
        public int? CodPresFestivitaGoduta { get; set; }
        public int? CodPresFestivitaNonGoduta { get; set; }
        public int? CodPresFestivo { get; set; }
        public int? CodPresFestivoDomenica { get; set; }
        public int? CodPresNotturno { get; set; }
        public int? CodPresNotturnoFestivo { get; set; }
        public int? CodPresStraordinario { get; set; }
        public int? CodPresStraordinarioSuccessivo { get; set; }
        public int? CodPresStraordinarioNotturno { get; set; }
        public int? CodPresStraordinarioNotturnoSuccessivo { get; set; }
        public int? CodPresStraordinarioSabato { get; set; }
        public int? CodPresStraordinarioSabatoSuccessivo { get; set; }
        public int? CodPresStraordinarioFestivo { get; set; }
        public int? CodPresStraordinarioFestivoNotturno { get; set; }
        public int? CodPresLimiteStraordinario { get; set; }
        public int? CodPresPerRiposoSettimanale { get; set; }
        /// <summary>
        /// TimeSpan? fields, each null when unset. OreLimiteStraordinario is also a TimeSpan, so
        /// the overtime limit is held as a duration rather than a decimal hour count.
        /// </summary>
        public TimeSpan? OraFineGiornata { get; set; }
        public TimeSpan? OraIngressoTraslata { get; set; }
        public TimeSpan? OreLimiteStraordinario { get; set; }
        public TimeSpan? OraInizioNotturnoConIntervallo { get; set; }
        public string TipoEsportazione { get; set; }
        public string PercorsoFile { get; set; }
        public bool? swSabatoStraordinario { get; set; }
        public bool? swDomenicaOrdinario { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual List<gprapportilavoro>? gprapportilavoro { get; set; }
        public virtual gpparametriterminale gpparametriterminale { get; set; }

        /// <summary>
        /// Starts the gprapportilavoro list empty, so a new settings row can take entries without a
        /// null check.
        /// </summary>
        public dgpresenze()
        {
            this.gprapportilavoro = new List<gprapportilavoro>();
        }
    }
}
