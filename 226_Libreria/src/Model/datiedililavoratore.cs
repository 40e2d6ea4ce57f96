/*
 * Holds one month's figures for a single employment relationship, keyed by company, Anno and Mese.
 * The figures cover hours by absence kind, taxable bases, accruals, contributions and TFR amounts.
 * It is the parent of three child collections (recovered contributions, sickness episodes and
 * per-site rows), and each child refers back through IdDatiEdiliLavoratore. Optional links reach
 * an entity and a variant of the relationship.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datiedililavoratore
    /// </summary>
    public class datiedililavoratore
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int? IdEnte { get; set; }
        public int? IdRapportoLavoroVariante { get; set; }
        /// <summary>
        /// The short type caps company ids at 32767. The same short IdAzienda type appears in
        /// deleghe and dgparcellazione.
        /// </summary>
        public short IdAzienda { get; set; }
        /// <summary>
        /// Anno and Mese are plain non-nullable ints with no range in the type itself, so a month
        /// such as 13 is not rejected by this class.
        /// </summary>
        public int Anno { get; set; }
        public int Mese { get; set; }
        /// <summary>
        /// Every amount and hour count from here down is decimal?. A null therefore means "not
        /// recorded" and stays distinct from 0.00, so sums must decide how to treat nulls.
        /// </summary>
        public decimal? ImportoRimborsoCIG { get; set; }
        public decimal? ImponibileGNF { get; set; }
        public decimal? ImponibileContributivo { get; set; }
        public decimal? ImponibileContrSanz { get; set; }
        public decimal? ImponibileTFR { get; set; }
        public decimal? ImponibileINPS { get; set; }
        public decimal? OreMalattia { get; set; }
        public decimal? OreInfortunio { get; set; }
        public decimal? OreCarenza { get; set; }
        public decimal? OreFerie { get; set; }
        public decimal? OreCig { get; set; }
        public decimal? OrePermessiNonRetribuiti { get; set; }
        public decimal? OreCongedi { get; set; }
        public decimal? OreAssenzeGiustificate { get; set; }
        public decimal? AccantonamentoGNF { get; set; }
        public decimal? AccantonamentoGNFMalInf { get; set; }
        public decimal? AccantonamentoRiposiAnnui { get; set; }
        public decimal? AccantonamentoFerie { get; set; }
        public decimal? AnticipoAccantonamento { get; set; }
        public decimal? ContributoLavoratore { get; set; }
        public decimal? ContributoVolontario { get; set; }
        public decimal? ContributoDitta { get; set; }
        public decimal? QuotaTFR { get; set; }
        public decimal? TFRDaVersare { get; set; }
        public decimal? TFRGiorniLavorabili { get; set; }
        public decimal? TFRImportoFAP { get; set; }
        public decimal? ContributoAnce { get; set; }
        public decimal? ContributoPrevedi { get; set; }
        public decimal? ContributoApe { get; set; }
        public decimal? OrePermessi { get; set; }
        public decimal? FondoSanitarioNazionale { get; set; }
        public decimal? OrePermessiSanzionabili { get; set; }
        public decimal? OreCigAltro { get; set; }
        public decimal? OreAltraCassa { get; set; }
        /// <summary>
        /// rapportilavoro goes with the required IdRapportoLavoro. The nullable IdEnte and
        /// IdRapportoLavoroVariante go with aziendeenti and rapportilavorovarianti, so those two
        /// navigations can be null.
        /// </summary>
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual List<datiedilirecupprevcompl>? datiedilirecupprevcompl { get; set; }
        public virtual List<datiedilimalattia>? datiedilimalattia { get; set; }
        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual List<datiedililavorocantiere>? datiedililavorocantiere { get; set; }

        /// <summary>
        /// Starts the three child lists empty, so a new month can collect per-site, sickness and
        /// recovery rows at once.
        /// </summary>
        public datiedililavoratore()
        {
            this.datiedilirecupprevcompl = new List<datiedilirecupprevcompl>();
            this.datiedilimalattia = new List<datiedilimalattia>();
            this.datiedililavorocantiere = new List<datiedililavorocantiere>();
        }
    }
}
