/*
 * Holds one detail line of a 770 record. It is tied to its latestata770 header through IdTestata
 * and the matching navigation property. Almost every amount is a nullable decimal, so an unset
 * figure is null rather than zero, and any code that adds these fields up must treat null
 * explicitly. Several groups of fields repeat: many amounts have a twin with an Altro suffix, and
 * the debtor, expropriation and interest fields come in parallel sets numbered 1 and 2. IdEstinto
 * can optionally link the line to a soggettiestinti record.
 */
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    public class ladettaglio770
    {
        public int Id { get; set; }
        /// <summary>
        /// Not nullable, so every detail line must carry a header id. The header's own
        /// ladettaglio770 list gathers the lines that share that id.
        /// </summary>
        public int IdTestata { get; set; }
        /// <summary>
        /// Rigo is a short, which limits the row number to the range -32768 to 32767.
        /// </summary>
        public short Rigo { get; set; }
        public string Causale { get; set; }
        /// <summary>
        /// Flags prefixed with sw are nullable bools, so each one has three states: true, false and
        /// unset.
        /// </summary>
        public bool? swAnticipazione { get; set; }
        public decimal? AmmontareLordo { get; set; }
        public decimal? SommeNonSoggette { get; set; }
        /// <summary>
        /// Codice is a nullable short, not a string, so a code with leading zeros or letters cannot
        /// be stored here.
        /// </summary>
        public short? Codice { get; set; }
        public decimal? AltreNonSoggette { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? RitenuteAcconto { get; set; }
        public decimal? RitenuteImposta { get; set; }
        public decimal? RitenuteSospese { get; set; }
        public decimal? AddizionaleRegionaleAcconto { get; set; }
        public decimal? AddizionaleRegionaleImposta { get; set; }
        public decimal? AddizionaleRegionaleSospesa { get; set; }
        public decimal? ImponibileAnniPrecedenti { get; set; }
        public decimal? RitenuteAnniPrecedenti { get; set; }
        public decimal? ContributiSoggettoErogante { get; set; }
        public decimal? ContributiPercipiente { get; set; }
        public decimal? SpeseRimborsate { get; set; }
        public decimal? RitenuteRimborsate { get; set; }
        public decimal? SommePreFallimento { get; set; }
        public decimal? SommeCuratore { get; set; }
        /// <summary>
        /// From here, fields with the Altro suffix mirror the earlier causale, taxable, withholding
        /// and surcharge amounts as a separate set with its own codice fiscale.
        /// </summary>
        public string CausaleAltro { get; set; }
        public string CodiceFiscaleAltro { get; set; }
        public decimal? ImponibileAltro { get; set; }
        public decimal? RitenuteAccontoAltro { get; set; }
        public decimal? RitenuteImpostaAltro { get; set; }
        public decimal? RitenuteSospeseAltro { get; set; }
        public decimal? AddizionaleRegionaleAccontoAltro { get; set; }
        public decimal? AddizionaleRegionaleImpostaAltro { get; set; }
        public decimal? AddizionaleRegionaleSospesaAltro { get; set; }
        public int? Anno { get; set; }
        public string CodiceF24 { get; set; }
        /// <summary>
        /// Nullable, so a line with no associated soggettiestinti record keeps this null and leaves
        /// its navigation property empty.
        /// </summary>
        public int? IdEstinto { get; set; }
        public bool? swImportato { get; set; }
        public decimal? AddizionaleComunaleAcconto { get; set; }
        public decimal? AddizionaleComunaleImposta { get; set; }
        public decimal? AddizionaleComunaleSospesa { get; set; }
        public decimal? AddizionaleComunaleAccontoAltro { get; set; }
        public decimal? AddizionaleComunaleImpostaAltro { get; set; }
        public decimal? AddizionaleComunaleSospesaAltro { get; set; }
        public decimal? ContributiPrevidenzialiSoggetto { get; set; }
        public decimal? ContributiPrevidenzialiPercipiente { get; set; }
        public string Ente { get; set; }
        public string CodiceAzienda { get; set; }
        public string Categoria { get; set; }
        public decimal? ImponibilePrevidenziale { get; set; }
        public decimal? ContributiDovuti { get; set; }
        public decimal? ContributiTrattenuti { get; set; }
        public decimal? ContributiVersati { get; set; }
        public bool? swAltriContributi { get; set; }
        public decimal? ImportoAltriContributi { get; set; }
        public string OperazioniStraordinarieCodiceFiscale { get; set; }
        /// <summary>
        /// Debtor fields come in two same-shaped slots, 1 and 2. Each slot has a codice fiscale,
        /// sums, withholdings, a not-operated flag and, further down, non-taxed sums.
        /// </summary>
        public string CodiceFiscaleDebitore1 { get; set; }
        public decimal? SommeDebitore1 { get; set; }
        public decimal? RitenuteDebitore1 { get; set; }
        public bool? swNonOperateDebitore1 { get; set; }
        public string CodiceFiscaleDebitore2 { get; set; }
        public decimal? SommeDebitore2 { get; set; }
        public decimal? RitenuteDebitore2 { get; set; }
        public bool? swNonOperateDebitore2 { get; set; }
        /// <summary>
        /// Expropriation and interest amounts repeat for slots 1 and 2, pairing a sum with its
        /// withholding in each slot.
        /// </summary>
        public decimal? EsproprioSomme1 { get; set; }
        public decimal? EsproprioRitenute1 { get; set; }
        public decimal? InteressiSomme1 { get; set; }
        public decimal? InteressiRitenute1 { get; set; }
        public decimal? EsproprioSomme2 { get; set; }
        public decimal? EsproprioRitenute2 { get; set; }
        public decimal? InteressiSomme2 { get; set; }
        public decimal? InteressiRitenute2 { get; set; }
        public string CodiceFiscaleEnte { get; set; }
        public string DenominazioneEnte { get; set; }
        /// <summary>
        /// Three separate codice fiscale strings with no length or format limit set on them in this
        /// class.
        /// </summary>
        public string CodiceFiscale1 { get; set; }
        public string CodiceFiscale2 { get; set; }
        public string CodiceFiscale3 { get; set; }
        public decimal? NonTassateDebitore1 { get; set; }
        public decimal? NonTassateDebitore2 { get; set; }
        public decimal? SommeRestituite { get; set; }
        public string TipoRapporto { get; set; }
        /// <summary>
        /// Both navigation properties are virtual and refer back to the header and to the optional
        /// soggettiestinti record.
        /// </summary>
        public virtual latestata770 latestata770 { get; set; }
        public virtual soggettiestinti soggettiestinti { get; set; }
    }
 }
