/*
 * Holds one dated set of casseedili contribution values. Most contribution kinds have a nullable
 * decimal amount, split into Azienda and Dipendente where both exist, and a matching Imponibile
 * string, and there are stored totals as well. There is no constructor or logic, so every value is
 * read back exactly as it was stored. The casseedili reference is null until EF loads it or code
 * assigns it.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella casseedilicontributi
    /// </summary>
    public class casseedilicontributi
    {
        public int Id { get; set; }
        /// <summary>
        /// Plain int, so under EF conventions this link is required, and a new instance starts with
        /// 0.
        /// </summary>
        public int IdCasseEdili { get; set; }
        public decimal? CtrCassaEdileAzienda { get; set; }
        public decimal? CtrCassaEdileDipendente { get; set; }
        public decimal? CtrQuoteProvincialiAzienda { get; set; }
        public decimal? CtrQuoteProvincialiDipendente { get; set; }
        public decimal? CtrQuoteNazionaliAzienda { get; set; }
        public decimal? CtrQuoteNazionaliDipendente { get; set; }
        public decimal? CtrApeAzienda { get; set; }
        public decimal? CtrApesAzienda { get; set; }
        public decimal? CtrFormazioneAzienda { get; set; }
        public decimal? CtrCptAzienda { get; set; }
        public decimal? CtrAltro1Azienda { get; set; }
        public decimal? CtrAltro2Azienda { get; set; }
        public decimal? CtrAltro3Azienda { get; set; }
        public decimal? CtrAltro4Azienda { get; set; }
        public decimal? QuotaAssoggettamentoFiscale { get; set; }
        public decimal? CtrAssociativi { get; set; }
        public decimal? CtrAssociativiFuoriProvincia { get; set; }
        public decimal? CtrApprendistiIndustria { get; set; }
        public decimal? CtrApprendistiArtigiani { get; set; }
        public decimal? ValoreOrarioMensaSoggetto { get; set; }
        public decimal? ContributoMinimoApe { get; set; }
        /// <summary>
        /// A DateTime without '?', so an unset value is default(DateTime) rather than null.
        /// </summary>
        public DateTime Decorrenza { get; set; }
        public string CtrCassaEdileImponibile { get; set; }
        public string CtrQuoteProvincialiImponibile { get; set; }
        public string CtrQuoteNazionaliImponibile { get; set; }
        public string CtrApeImponibile { get; set; }
        public string CtrApesImponibile { get; set; }
        public string CtrFormazioneImponibile { get; set; }
        public string CtrCptImponibile { get; set; }
        public string CtrAltro1Imponibile { get; set; }
        public string CtrAltro2Imponibile { get; set; }
        public string CtrAltro3Imponibile { get; set; }
        public string CtrAssociativiImponibile { get; set; }
        /// <summary>
        /// Stored totals: nothing in this class adds up the Ctr fields. Any match between these
        /// totals and the single amounts holds only if the writing code keeps them in step.
        /// </summary>
        public decimal? CtrAziendaCtrTot { get; set; }
        public decimal? CtrDipendenteCtrTot { get; set; }
        public virtual casseedili casseedili { get; set; }
    }
}
