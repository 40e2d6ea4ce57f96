/*
 * Accounting entry header kept as an Entity Framework row, numbered within an Esercizio and linked
 * to aziende and aziendeattivita, with optional links to centricosto, causalicontabili,
 * aziendecantieri, aziendeappaltocommessa and tipipagamenti. It fans out to many child
 * collections, among them primanotaconti, primanotaiva, primanotadettagliofe, movimentimagazzino,
 * partite, partitescadenze, rateirisconti, distintaeffetti, cespiti rows, intrastat and
 * certificazioni. The constructor fills every collection with an empty list, so code building a
 * new entry can add children at once without null checks. The setters still accept null, and the
 * virtual navigations let Entity Framework substitute lazy-loading proxies when that feature is
 * enabled.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella primanota
    /// </summary>
    public class primanota
    {
        public int Id { get; set; }
        public string NomeFileXmlFE { get; set; }
        public int? IdPrimaNotaIvaperCassa { get; set; }
        public string CodicePagamento { get; set; }
        public int? IdCentrocosto { get; set; }
        public int? IdCausaleContabile { get; set; }
        /// <summary>
        /// IdAttivita and IdAzienda are value types and always hold a number (0 on a new object),
        /// so these links are required, unlike the nullable Id fields around them.
        /// </summary>
        public int IdAttivita { get; set; }
        public int? IdCantiere { get; set; }
        public int? IdAppaltoCommessa { get; set; }
        public short IdAzienda { get; set; }
        /// <summary>
        /// Nullable total: C# lifted arithmetic turns 100m + TotaleRegistrazione into null when the
        /// total is unset, so coalesce with ?? 0 before summing.
        /// </summary>
        public decimal? TotaleRegistrazione { get; set; }
        public DateTime DataRegistrazione { get; set; }
        public string TipoContropartita { get; set; }
        public int? Contropartita { get; set; }
        /// <summary>
        /// Esercizio and NumeroRegistrazione are plain ints, so a new entry holds 0 in both until
        /// they are assigned.
        /// </summary>
        public int Esercizio { get; set; }
        public DateTime? DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string DescrizioneRegistrazione { get; set; }
        /// <summary>
        /// The protocol numbers are separate nullable ints, so an entry may carry any combination
        /// of them, including none at all.
        /// </summary>
        public int? ProtocolloIva { get; set; }
        public int NumeroRegistrazione { get; set; }
        /// <summary>
        /// Despite the sw prefix this is a string, not a bool, so it is compared as text.
        /// </summary>
        public string swAperturaChiusura { get; set; }
        public int? ProtocolloIvaBis { get; set; }
        public int? ProtocolloCEEIva { get; set; }
        public int? ProtocolloCEEIvaBis { get; set; }
        /// <summary>
        /// Three-state flag: null differs from false, and a test such as swProtocolloBloccato ==
        /// true treats an unset value as false.
        /// </summary>
        public bool? swProtocolloBloccato { get; set; }
        public DateTime? DataRegistroIva { get; set; }
        public DateTime? DataCompetenza { get; set; }
        public int? ProtocolloIncassiPagamenti { get; set; }
        public string TipoDocumento { get; set; }
        public string NomefileInvioDatiFatture { get; set; }
        public int? ProgressivoInvioDatiFatture { get; set; }
        /// <summary>
        /// Two collections of the same type map two distinct relationships from movimentimagazzino
        /// back to this entry, so a movement can reach it through either link.
        /// </summary>
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino_IdPrimaNotaIncassoPagamento { get; set; }
        public virtual List<rateirisconti>? rateirisconti { get; set; }
        public virtual tipipagamenti tipipagamenti { get; set; }
        /// <summary>
        /// Three distintaeffetti collections, each a separate relationship; Entity Framework fixes
        /// up only the relationship whose collection a row is added to.
        /// </summary>
        public virtual List<distintaeffetti>? distintaeffetti_IdPrimaNotaPresentazione { get; set; }
        public virtual List<distintaeffetti>? distintaeffetti_IdPrimaNotaIncasso { get; set; }
        public virtual List<distintaeffetti>? distintaeffetti_IdPrimaNotaAccredito { get; set; }
        public virtual List<cespitimovimenti>? cespitimovimenti { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual causalicontabili causalicontabili { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual List<partite>? partite { get; set; }
        public virtual List<partitescadenze>? partitescadenze { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
        public virtual List<intrastat>? intrastat { get; set; }
        public virtual List<certificazioni>? certificazioni { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
        public virtual aziende aziende { get; set; }
        /// <summary>
        /// Pairs with the single primanota navigation on primanotaconti, so adding a line here sets
        /// that navigation on the line when the context tracks both objects.
        /// </summary>
        public virtual List<primanotaconti>? primanotaconti { get; set; }
        public virtual List<primanotaiva>? primanotaiva { get; set; }
        public virtual List<cespitianagrafica>? cespitianagrafica { get; set; }
        public virtual List<primanotadettagliofe>? primanotadettagliofe { get; set; }

        public primanota()
        {
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.movimentimagazzino_IdPrimaNotaIncassoPagamento = new List<movimentimagazzino>();
            this.rateirisconti = new List<rateirisconti>();
            this.distintaeffetti_IdPrimaNotaPresentazione = new List<distintaeffetti>();
            this.distintaeffetti_IdPrimaNotaIncasso = new List<distintaeffetti>();
            this.distintaeffetti_IdPrimaNotaAccredito = new List<distintaeffetti>();
            this.cespitimovimenti = new List<cespitimovimenti>();
            this.partite = new List<partite>();
            this.partitescadenze = new List<partitescadenze>();
            this.intrastat = new List<intrastat>();
            this.certificazioni = new List<certificazioni>();
            this.primanotaconti = new List<primanotaconti>();
            this.primanotaiva = new List<primanotaiva>();
            this.cespitianagrafica = new List<cespitianagrafica>();
            this.primanotadettagliofe = new List<primanotadettagliofe>();
        }
    }
}
