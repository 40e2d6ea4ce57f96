/*
 * Plain record of nullable settings: a Terminale number, several sw flags, seventeen CodPres*
 * integers, a set of TimeSpan? times, and the TipoEsportazione and PercorsoFile strings. No
 * property has a default or any logic, so an unset value reads as null. All seventeen CodPres*
 * properties appear again on Dipendenti with the same names and int? type. Dipendenti also carries
 * an IdDGPresenze field.
 */
namespace GPCalcoloDati.Model
{
    public class Dgpresenze
    {
        public int Id { get; set; }
        public int? Terminale { get; set; }
        public bool? swAcquisizioneMultiFile { get; set; }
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
        public TimeSpan? OraFineGiornata { get; set; }
        public TimeSpan? OraIngressoTraslata { get; set; }
        public TimeSpan? OreLimiteStraordinario { get; set; }
        public int? CodPresLimiteStraordinario { get; set; }
        public TimeSpan? OraInizioNotturnoConIntervallo { get; set; }
        public string TipoEsportazione { get; set; }
        public string PercorsoFile { get; set; }
        public int? CodPresPerRiposoSettimanale { get; set; }
        public bool? swStatisticheDecimali { get; set; }
        public bool? swSabatoStraordinario { get; set; }
        public bool? swDomenicaOrdinario { get; set; }
        public int? CodPresStraordinarioFestivo { get; set; }
        public int? CodPresStraordinarioFestivoNotturno { get; set; }
        /// <summary>
        /// IdRapportiLavoro is nullable here, while Gpdatigiornalieri and Giustificativiassenze
        /// declare it as a plain int.
        /// </summary>
        public int? IdRapportiLavoro { get; set; }
    }
}
