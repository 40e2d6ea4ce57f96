/*
 * Stores one incentive entry for an employment relationship in a given year and month, with
 * nullable amounts and a text code.
 */
namespace Libreria.Model
{
    public class rapportilavoroincentivi
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// Anno and AnnoMese are both stored, and the class does not check that they agree.
        /// </summary>
        public int AnnoMese { get; set; }
        public decimal? Soglia { get; set; }
        public decimal? ContributiPieni { get; set; }
        public decimal? ImportoCorrente { get; set; }
        public decimal? CreditoUtilizzato { get; set; }
        public string Codice { get; set; }
        public decimal? ImportoArretrati { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
    }
}
