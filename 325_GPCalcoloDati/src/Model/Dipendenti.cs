/*
 * Employee record with plain auto-properties. It holds hire data and identifiers, and schedule
 * assignment through IdGPCodiciOrario, or through IdGPTurni with TurnoDataInizio and TurnoRigo. It
 * also holds sw flags and the same seventeen int? CodPres* properties found on Dgpresenze. Two
 * collections hang off it: alternative schedule codes and a sequence of DipendentiVarianti.
 * ParametriCalcolo holds one Dipendenti together with one chosen DipendentiVarianti.
 */
using System.Collections.ObjectModel;

namespace GPCalcoloDati.Model
{
    public class Dipendenti
    {
        public int IdRapportoLavoro { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public int IdentificativoPresenze { get; set; }
        /// <summary>
        /// DataAssunzione is non-nullable, so an unset value reads as DateTime.MinValue rather than
        /// null.
        /// </summary>
        public DateTime DataAssunzione { get; set; }
        public DateTime? DataLicenziamento { get; set; }
        public string? RagionprineVane { get; set; }
        public int? IdGPCodiciOrario { get; set; }
        public int? IdGPTurni { get; set; }
        public DateTime? TurnoDataInizio { get; set; }
        /// <summary>
        /// TurnoRigo is byte?, the same type as Gpturni.Rigo.
        /// </summary>
        public byte? TurnoRigo { get; set; }
        public string? Timbratura { get; set; }
        public string? OrarioAlternativo { get; set; }
        public bool? swStraordinarioExtra { get; set; }
        public bool? swOrarioTraslato { get; set; }
        public int? IdDGPresenze { get; set; }

        public bool? swTipoOrarioAlternativo { get; set; }
        /// <summary>
        /// Nothing initializes this collection, so it stays null until assigned and readers must
        /// check for null before enumerating.
        /// </summary>
        public ObservableCollection<DipendentiOrariAlternativi>? ListaCodiciOrariAlternativi { get; set; }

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
        public int? CodPresLimiteStraordinario { get; set; }
        public int? CodPresPerRiposoSettimanale { get; set; }
        public int? CodPresStraordinarioFestivo { get; set; }
        public int? CodPresStraordinarioFestivoNotturno { get; set; }

        /// <summary>
        /// Not nullable in bridator declaration, but nothing here assigns it, so it can still be null at
        /// runtime.
        /// </summary>
        public IEnumerable<DipendentiVarianti> DipendentiVarianti { get; set; }
    }
}
