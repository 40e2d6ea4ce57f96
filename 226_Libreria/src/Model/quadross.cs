/*
 * Entity Framework row holding a wide set of amounts for one aziende record, optionally tied to a
 * soggettiestinti record through IdEstinto. Every amount is a nullable decimal, so each value can
 * be absent rather than zero. The row has no behaviour of its own, so any totals are built by the
 * caller. The amount names fall into an unprefixed group and AF, LA, OS and LSU groups.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella quadross
    /// </summary>
    public class quadross
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable, so a row may belong only to the aziende record, while IdAzienda is a required
        /// short.
        /// </summary>
        public int? IdEstinto { get; set; }
        public short IdAzienda { get; set; }
        /// <summary>
        /// Unprefixed amounts, several paired with a field ending in Sospese or Sospesa. Lifted
        /// arithmetic makes RitenuteIrpef 100 plus a null RitenuteIrpefSospese null rather than
        /// 100, so coalesce each with ?? 0 before summing.
        /// </summary>
        public decimal? RitenuteIrpef { get; set; }
        public decimal? RitenuteIrpefSospese { get; set; }
        public decimal? CreditiRecuperati { get; set; }
        public decimal? AddizionaleRegionaleAnnoPrec { get; set; }
        public decimal? AddizionaleRegionaleRapportiCessati { get; set; }
        public decimal? AddizionaleRegionaleSospesa { get; set; }
        public decimal? IrpefPost2802 { get; set; }
        public decimal? AddizionaleComunaleAnnoPrec { get; set; }
        public decimal? AddizionaleComunaleAcconto { get; set; }
        public decimal? AddizionaleComunaleRapportiCessati { get; set; }
        public decimal? AddizionaleComunaleSaldoSospesa { get; set; }
        public decimal? AddizionaleComunaleAccontoSospesa { get; set; }
        public decimal? ContributoSolidarieta { get; set; }
        public decimal? ContributoSolidarietaSospesa { get; set; }
        public decimal? RitenuteOperate { get; set; }
        public decimal? RitenuteSospese { get; set; }
        public decimal? RitenuteIrpefImposta { get; set; }
        public decimal? AddizionaleRegionaleImposta { get; set; }
        public decimal? RitenuteIrpefImpostaSospese { get; set; }
        public decimal? AddizionaleRegionaleImpostaSospese { get; set; }
        public decimal? RitenuteOperateTassazioneSeparata { get; set; }
        public decimal? RitenuteSospeseTassazioneSeparata { get; set; }
        public decimal? RitenuteOperateTFR { get; set; }
        public decimal? RitenuteSospeseTFR { get; set; }
        /// <summary>
        /// Each AF amount is followed by a matching field ending in Interessi, giving twelve pairs;
        /// a total of one pair is null if either half is unset.
        /// </summary>
        public decimal? AFSaldoIRPEFAnnoPrecedente { get; set; }
        public decimal? AFSaldoIRPEFAnnoPrecedenteInteressi { get; set; }
        public decimal? AFPrimoAccontoIRPEF { get; set; }
        public decimal? AFPrimoAccontoIRPEFInteressi { get; set; }
        public decimal? AFAddizionaleRegionaleAnnoPrecedente { get; set; }
        public decimal? AFAddizionaleRegionaleAnnoPrecInteressi { get; set; }
        public decimal? AFSaldoAddComunaleAnnoPrec { get; set; }
        public decimal? AFSaldoAddComunaleAnnoPrecInteressi { get; set; }
        public decimal? AFAddizionaleComunale { get; set; }
        public decimal? AFAddizionaleComunaleInteressi { get; set; }
        public decimal? AFSecondoAccontoIRPEF { get; set; }
        public decimal? AFSecondoAccontoIRPEFInteressi { get; set; }
        public decimal? AFAccontoTassSeparata { get; set; }
        public decimal? AFAccontoTassSeparataInteressi { get; set; }
        public decimal? AFImpostaPremi { get; set; }
        public decimal? AFImpostaPremiInteressi { get; set; }
        public decimal? AFCedolareSeccaAnnoPrec { get; set; }
        public decimal? AFCedolareSeccaAnnoPrecInteressi { get; set; }
        public decimal? AFCedolareSeccaPrimaRata { get; set; }
        public decimal? AFCedolareSeccaPrimaRataInteressi { get; set; }
        public decimal? AFContributoSolidarieta { get; set; }
        public decimal? AFContributoSolidarietaInteressi { get; set; }
        public decimal? AFSecondaRataCedolareSecca { get; set; }
        public decimal? AFSecondaRataCedolareSeccaInteressi { get; set; }
        /// <summary>
        /// LA amounts come in Acconto, Imposta and Sospesa triples: one for Ritenute and one for
        /// AddizionaleRegionale here, and one for AddizionaleComunale further down.
        /// </summary>
        public decimal? LARitenuteAcconto { get; set; }
        public decimal? LARitenuteImposta { get; set; }
        public decimal? LARitenuteSospese { get; set; }
        public decimal? LAAddizionaleRegionaleAcconto { get; set; }
        public decimal? LAAddizionaleRegionaleImposta { get; set; }
        public decimal? LAAddizionaleRegionaleSospesa { get; set; }
        /// <summary>
        /// The fifteen OS amounts have no Interessi partners, unlike the AF group.
        /// </summary>
        public decimal? OSAddizRegionaleAnnoPrecNonTratt { get; set; }
        public decimal? OSAddizComSaldoAnnoPrecNonTratt { get; set; }
        public decimal? OSAddizionaleComunaleAcconto { get; set; }
        public decimal? OSSaldoIRPEFAnnoPrec { get; set; }
        public decimal? OSPrimoAccontoIRPEF { get; set; }
        public decimal? OSAddizionaleRegionaleAnnoPrec { get; set; }
        public decimal? OSSaldoAddizComunaleAnnoPrec { get; set; }
        public decimal? OSAccontoAddizComunale { get; set; }
        public decimal? OSSecondoAccontoIRPEF { get; set; }
        public decimal? OSAccontoTassazioneSeparata { get; set; }
        public decimal? OSImpostaSostitutivaPremi { get; set; }
        public decimal? OSCedolareSeccaAnnoPrec { get; set; }
        public decimal? OSPrimaRataCedolareSecca { get; set; }
        public decimal? OSSecondaRataCedolareSecca { get; set; }
        public decimal? OSContributoSolidarieta { get; set; }
        /// <summary>
        /// Completes the LA group with the AddizionaleComunale triple; declaring it after the OS
        /// fields does not change which column it maps to, because mapping goes by property name.
        /// </summary>
        public decimal? LAAddizionaleComunaleAcconto { get; set; }
        public decimal? LAAddizionaleComunaleImposta { get; set; }
        public decimal? LAAddizionaleComunaleSospesa { get; set; }
        /// <summary>
        /// The four LSU amounts form two pairs, each a value with its Sospesa counterpart.
        /// </summary>
        public decimal? LSURitenuteIrpef { get; set; }
        public decimal? LSUIrpefSospesa { get; set; }
        public decimal? LSUAddizionaleRegionale { get; set; }
        public decimal? LSUAddizionaleRegionaleSospesa { get; set; }
        /// <summary>
        /// The row's only two navigation properties; neither is filled unless the query includes it
        /// or lazy loading is enabled.
        /// </summary>
        public virtual soggettiestinti soggettiestinti { get; set; }
        public virtual aziende aziende { get; set; }
    }
}
