/*
 * Holds the rapportilavoro730 values for one anagrafica at one company in one Anno: the model's
 * receipt date, an optional IdCaaf, a Tipo, and many whole-number amounts and codes. Each amount
 * has a Coniuge twin. The class links only to aziende and anagrafica, not to rapportilavoro, so
 * matching a row to an employment takes IdAzienda, IdAnagrafica and Anno together.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella rapportilavoro730
    /// </summary>
    public class rapportilavoro730
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int IdAnagrafica { get; set; }
        /// <summary>
        /// Anno is a required int and defaults to 0 if never assigned.
        /// </summary>
        public int Anno { get; set; }
        public DateTime? DataRicezioneModello { get; set; }
        public int? IdCaaf { get; set; }
        public string Tipo { get; set; }
        /// <summary>
        /// Amounts here are int?, not decimal as elsewhere, so they store whole numbers only. A
        /// caller holding a fractional value must convert it: (int)12.7m truncates to 12, while
        /// Math.Round(12.7m) gives 13.
        /// </summary>
        public int? IrpefDaRimborsareI { get; set; }
        /// <summary>
        /// Every amount has a Coniuge twin in its own column, and nothing in this class keeps the
        /// two in step.
        /// </summary>
        public int? IrpefDaRimborsareConiugeI { get; set; }
        public int? AddizRegionaleDaRimborsareI { get; set; }
        public int? AddizRegionaleDaRimborsareConiugeI { get; set; }
        public int? AddizComunaleDaRimborsareI { get; set; }
        public int? AddizComunaleDaRimborsareConiugeI { get; set; }
        public int? RimborsoTassazioneSeparataI { get; set; }
        public int? RimborsoTassazioneSeparataConiugeI { get; set; }
        public int? CedolareSeccaDaRimborsareI { get; set; }
        public int? CedolareSeccaDaRimborsareConiugeI { get; set; }
        public int? RimborsoContributoSolidarietaI { get; set; }
        public int? RimborsoContributoSolidarietaConiugeI { get; set; }
        /// <summary>
        /// The same amount names repeat with an O suffix, after the I-suffixed set above and before
        /// the unsuffixed set further down. Each set is stored in its own columns.
        /// </summary>
        public int? IrpefDaRimborsareO { get; set; }
        public int? IrpefDaRimborsareConiugeO { get; set; }
        public int? AddizRegionaleDaRimborsareO { get; set; }
        public int? AddizRegionaleDaRimborsareConiugeO { get; set; }
        public int? AddizComunaleDaRimborsareO { get; set; }
        public int? AddizComunaleDaRimborsareConiugeO { get; set; }
        public int? AccontoTassazioneSeparataO { get; set; }
        public int? AccontoTassazioneSeparataConiugeO { get; set; }
        public int? CedolareSeccaDaRimborsareO { get; set; }
        public int? CedolareSeccaDaRimborsareConiugeO { get; set; }
        /// <summary>
        /// The DaTrattenere amounts sit beside the DaRimborsare ones as separate nullable columns.
        /// </summary>
        public int? AccontoComunaleDaTrattenere { get; set; }
        public int? AccontoComunaleDaTrattenereConiuge { get; set; }
        public int? AddizComunaleDaTrattenere { get; set; }
        public int? AddizComunaleDaTrattenereConiuge { get; set; }
        public int? AddizRegionaleDaTrattenere { get; set; }
        public int? AddizRegionaleDaTrattenereConiuge { get; set; }
        public int? CedolareSeccaDaTrattenere { get; set; }
        public int? CedolareSeccaDaTrattenereConiuge { get; set; }
        /// <summary>
        /// The Cod fields for the comunale amounts and the comunale acconto are strings.
        /// </summary>
        public string CodAccontoComunaleDaTrattenere { get; set; }
        public string CodAccontoComunaleDaTrattenereConiuge { get; set; }
        public string CodAddizComunaleDaRimborsare { get; set; }
        public string CodAddizComunaleDaRimborsareConiuge { get; set; }
        public string CodAddizComunaleDaTrattenere { get; set; }
        public string CodAddizComunaleDaTrattenereConiuge { get; set; }
        /// <summary>
        /// The CodAddizRegionale codes are int?, unlike the string comunale codes above, so moving
        /// a value between the two groups needs a conversion.
        /// </summary>
        public int? CodAddizRegionaleDaRimborsare { get; set; }
        public int? CodAddizRegionaleDaRimborsareConiuge { get; set; }
        public int? CodAddizRegionaleDaTrattenere { get; set; }
        public int? CodAddizRegionaleDaTrattenereConiuge { get; set; }
        public int? IrpefDaTrattenere { get; set; }
        public int? IrpefDaTrattenereConiuge { get; set; }
        /// <summary>
        /// NumeroRate and MeseIniziale are plain int? values with no range applied in this class.
        /// </summary>
        public int? NumeroRate { get; set; }
        public int? MeseIniziale { get; set; }
        public int? PrimaRataAcconto { get; set; }
        public int? PrimaRataAccontoConiuge { get; set; }
        public int? PrimoAccontoCedolareSecca { get; set; }
        public int? PrimoAccontoCedolareSeccaConiuge { get; set; }
        public int? SecondaRataAcconto { get; set; }
        public int? SecondaRataAccontoConiuge { get; set; }
        public int? SecondoAccontoCedolareSecca { get; set; }
        public int? SecondoAccontoCedolareSeccaConiuge { get; set; }
        public int? ImpostaSostStraordinario { get; set; }
        public int? ImpostaSostStraordinarioConiuge { get; set; }
        /// <summary>
        /// Third set of the same amount names, without a suffix.
        /// </summary>
        public int? IrpefDaRimborsare { get; set; }
        public int? IrpefDaRimborsareConiuge { get; set; }
        public int? AddizRegionaleDaRimborsare { get; set; }
        public int? AddizRegionaleDaRimborsareConiuge { get; set; }
        public int? AddizComunaleDaRimborsare { get; set; }
        public int? AddizComunaleDaRimborsareConiuge { get; set; }
        public int? AccontoTassazioneSeparata { get; set; }
        public int? AccontoTassazioneSeparataConiuge { get; set; }
        public int? CedolareSeccaDaRimborsare { get; set; }
        public int? CedolareSeccaDaRimborsareConiuge { get; set; }
        /// <summary>
        /// ContributoSolidarieta is stored in both an unsuffixed and an O-suffixed form, each with
        /// its Coniuge twin; the I-suffixed form is named RimborsoContributoSolidarieta.
        /// </summary>
        public int? ContributoSolidarieta { get; set; }
        public int? ContributoSolidarietaConiuge { get; set; }
        public int? ContributoSolidarietaO { get; set; }
        public int? ContributoSolidarietaConiugeO { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual anagrafica anagrafica { get; set; }
    }
}
