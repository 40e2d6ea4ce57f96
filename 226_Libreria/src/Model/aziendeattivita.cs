/*
 * EF entity for table aziendeattivita, a row owned by one aziende record (IdAziende) and one
 * aziendesedi record (IdSede). Many other tables hang from it. Most of its scalar columns are
 * nullable, so an unset value reads as null rather than as a default. Fifteen collection
 * navigations list dependent rows such as rapportilavoro, primanota, partite, effetti and
 * cespitianagrafica. The five reference navigations stay null until EF loads them or code assigns
 * them.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeattivita
    /// </summary>
    public class aziendeattivita
    {
        public int Id { get; set; }
        public int? EntiBilateraliSigla { get; set; }
        public int IdSede { get; set; }
        public string InailIndicPat { get; set; }
        public string DAComuneLavoro { get; set; }
        public int? IdCentroCosto { get; set; }
        public int? IdRitenuteEnti { get; set; }
        /// <summary>
        /// IdAziende is a short, like the IdAzienda and IdAziende columns of the other aziende
        /// tables here, so it ranges from -32768 to 32767.
        /// </summary>
        public short IdAziende { get; set; }
        /// <summary>
        /// Nullable bool columns like this one have three states. Readers must choose how null
        /// counts, for example with swAttivitaNoContabile ?? false.
        /// </summary>
        public bool? swAttivitaNoContabile { get; set; }
        /// <summary>
        /// Codice is a non-nullable byte, so every row holds a value from 0 to 255, and a new
        /// instance starts at 0.
        /// </summary>
        public byte Codice { get; set; }
        public string TipoPaghe { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Both dates are optional. The class does not check that DataInizioAttivita comes before
        /// DataFineAttivita.
        /// </summary>
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        /// <summary>
        /// Atecofin2007 with DescrizioneAttivita2007 and Atecofin2025 with DescrizioneAttivita2025
        /// are separate string pairs. Nothing here keeps them consistent with each other.
        /// </summary>
        public string Atecofin2007 { get; set; }
        public byte? TipoPresenze { get; set; }
        /// <summary>
        /// The def-prefixed columns from here through defswEsclusioneBonusFiscale are plain
        /// nullable values, with no defaults applied by this class.
        /// </summary>
        public int? defIdStrutturaVoci { get; set; }
        public bool? defswAttesaDocumentazioneAnf { get; set; }
        public bool? defswDID { get; set; }
        public string defTipoLicenziamentoUniemens { get; set; }
        public string defTipologiaUnilav { get; set; }
        public string defTipoMaturazioneFerie { get; set; }
        public string defTipoMaturazionePermessi { get; set; }
        public string defTipoOrarioSettimanale { get; set; }
        public string defTipoRetribuzione { get; set; }
        public string defTipoSceltaTfr { get; set; }
        public string defTipoStagionali { get; set; }
        public int? defIdIntegrazione { get; set; }
        public bool? defswEsclusioneBonusDL662014 { get; set; }
        public bool? defswEsclusioneBonusFiscale { get; set; }
        public string DescrizioneAttivita2007 { get; set; }
        public string Atecofin2025 { get; set; }
        public string DescrizioneAttivita2025 { get; set; }
        public int? CespitiGruppo { get; set; }
        public int? CespitiSpecie { get; set; }
        public string CriterioCassa { get; set; }
        public bool? swRaggruppamentoCedolini { get; set; }
        public virtual List<aziendeattivitadatiannuali>? aziendeattivitadatiannuali { get; set; }
        public virtual List<corrispettivi>? corrispettivi { get; set; }
        public virtual List<corrispettiviconti>? corrispettiviconti { get; set; }
        public virtual List<rapportilavoro>? rapportilavoro { get; set; }
        /// <summary>
        /// entibilaterali is a single reference sitting among the collections. Like aziendesedi,
        /// centricosto, ritenuteenti and aziende, the constructor leaves it null.
        /// </summary>
        public virtual entibilaterali entibilaterali { get; set; }
        public virtual List<deposito>? deposito { get; set; }
        public virtual List<strutturericettive>? strutturericettive { get; set; }
        public virtual List<prospetticontabili>? prospetticontabili { get; set; }
        public virtual aziendesedi aziendesedi { get; set; }
        public virtual List<rapportilavorovarianti>? rapportilavorovarianti { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual ritenuteenti ritenuteenti { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual List<aziendeattivitacontratti>? aziendeattivitacontratti { get; set; }
        public virtual List<aziendeattivitaenti>? aziendeattivitaenti { get; set; }
        public virtual List<partite>? partite { get; set; }
        public virtual List<primanota>? primanota { get; set; }
        public virtual List<effetti>? effetti { get; set; }
        public virtual List<intrastat>? intrastat { get; set; }
        public virtual List<cespitianagrafica>? cespitianagrafica { get; set; }

        /// <summary>
        /// Gives every collection navigation an empty list, so code can add dependent rows to a new
        /// instance before it is saved without null checks. The reference navigations are not
        /// touched.
        /// </summary>
        public aziendeattivita()
        {
            this.aziendeattivitadatiannuali = new List<aziendeattivitadatiannuali>();
            this.corrispettivi = new List<corrispettivi>();
            this.corrispettiviconti = new List<corrispettiviconti>();
            this.rapportilavoro = new List<rapportilavoro>();
            this.deposito = new List<deposito>();
            this.strutturericettive = new List<strutturericettive>();
            this.prospetticontabili = new List<prospetticontabili>();
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.aziendeattivitacontratti = new List<aziendeattivitacontratti>();
            this.aziendeattivitaenti = new List<aziendeattivitaenti>();
            this.partite = new List<partite>();
            this.primanota = new List<primanota>();
            this.effetti = new List<effetti>();
            this.intrastat = new List<intrastat>();
            this.cespitianagrafica = new List<cespitianagrafica>();
        }
    }
}
