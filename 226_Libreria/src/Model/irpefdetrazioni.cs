/*
 * Entity Framework entity for the irpefdetrazioni table, a flat row with an Anno and integer
 * parameters grouped by the prefixes Personale, Coniuge, Figli, Altri and Pensione. Each group
 * holds Limite and Valore fields; some groups add divisors, a Correttivo and a series of five
 * numbered LimiteCorrettivo and ValoreCorrettivo pairs. Every field is a non-nullable int, so an
 * unset parameter reads as zero rather than null, and no value can carry a fraction.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella irpefdetrazioni
    /// </summary>
    public class irpefdetrazioni
    {
        /// <summary>
        /// There is no property named Id, so EF's key naming convention finds no key here; any key
        /// must be set in the model configuration.
        /// </summary>
        public int Anno { get; set; }
        public int PersonaleLimite1 { get; set; }
        public int PersonaleValore1 { get; set; }
        public int PersonaleValoreMinimo { get; set; }
        public int PersonaleLimite2 { get; set; }
        public int PersonaleValore2 { get; set; }
        public int PersonaleCorrettivo { get; set; }
        public int PersonaleDivisore2 { get; set; }
        public int PersonaleLimite3 { get; set; }
        public int PersonaleDivisore3 { get; set; }
        public int PersonaleLimiteCorrettivi { get; set; }
        /// <summary>
        /// The correttivo pairs run from 1 to 5: PersonaleLimiteCorrettivoN goes with
        /// PersonaleValoreCorrettivoN for the same N, and PersonaleLimiteCorrettivi stands apart
        /// from the series.
        /// </summary>
        public int PersonaleLimiteCorrettivo1 { get; set; }
        public int PersonaleValoreCorrettivo1 { get; set; }
        public int PersonaleLimiteCorrettivo2 { get; set; }
        public int PersonaleValoreCorrettivo2 { get; set; }
        public int PersonaleLimiteCorrettivo3 { get; set; }
        public int PersonaleValoreCorrettivo3 { get; set; }
        public int PersonaleLimiteCorrettivo4 { get; set; }
        public int PersonaleValoreCorrettivo4 { get; set; }
        public int PersonaleLimiteCorrettivo5 { get; set; }
        public int PersonaleValoreCorrettivo5 { get; set; }
        /// <summary>
        /// The Coniuge group has its own Correttivo and five-pair correttivo series but, unlike
        /// Personale, has no ValoreMinimo and no divisors.
        /// </summary>
        public int ConiugeLimite1 { get; set; }
        public int ConiugeValore1 { get; set; }
        public int ConiugeCorrettivo { get; set; }
        public int ConiugeLimite2 { get; set; }
        public int ConiugeValore2 { get; set; }
        public int ConiugeLimite3 { get; set; }
        public int ConiugeLimiteCorrettivi { get; set; }
        /// <summary>
        /// As with Personale, ConiugeLimiteCorrettivoN pairs with ConiugeValoreCorrettivoN for N
        /// from 1 to 5.
        /// </summary>
        public int ConiugeLimiteCorrettivo1 { get; set; }
        public int ConiugeValoreCorrettivo1 { get; set; }
        public int ConiugeLimiteCorrettivo2 { get; set; }
        public int ConiugeValoreCorrettivo2 { get; set; }
        public int ConiugeLimiteCorrettivo3 { get; set; }
        public int ConiugeValoreCorrettivo3 { get; set; }
        public int ConiugeLimiteCorrettivo4 { get; set; }
        public int ConiugeValoreCorrettivo4 { get; set; }
        public int ConiugeLimiteCorrettivo5 { get; set; }
        public int ConiugeValoreCorrettivo5 { get; set; }
        /// <summary>
        /// The Figli group has no Limite2 or Limite3. It uses FigliLimiteAggiuntivo and separate
        /// value fields in place of a correttivo series.
        /// </summary>
        public int FigliLimite1 { get; set; }
        public int FigliLimiteAggiuntivo { get; set; }
        public int FigliValoreNormale { get; set; }
        public int FigliValoreMinore3anni { get; set; }
        public int FigliValoreHandicap { get; set; }
        public int FigliValore4figlio { get; set; }
        public int FigliValoreNuclei4figli { get; set; }
        public int AltriLimite1 { get; set; }
        public int AltriValore1 { get; set; }
        /// <summary>
        /// The Pensione fields mirror the first nine Personale fields, from Limite1 to Divisore3,
        /// but have no correttivo series.
        /// </summary>
        public int PensioneLimite1 { get; set; }
        public int PensioneValore1 { get; set; }
        public int PensioneValoreMinimo { get; set; }
        public int PensioneLimite2 { get; set; }
        public int PensioneValore2 { get; set; }
        public int PensioneCorrettivo { get; set; }
        public int PensioneDivisore2 { get; set; }
        public int PensioneLimite3 { get; set; }
        public int PensioneDivisore3 { get; set; }
    }
}
