/*
 * Records one extra line keyed to a contract variant through IdRapportiLavoroVarianti rather than
 * to the relationship itself.
 */
namespace Libreria.Model
{
    public class rapportilavoroinfoagg
    {
        public int Id { get; set; }
        public int IdRapportiLavoroVarianti { get; set; }
        public int AnnoMese { get; set; }
        public string Causale { get; set; }
        /// <summary>
        /// Imponibile is a nullable int, while Importo is a required decimal that defaults to 0.
        /// </summary>
        public int? Imponibile { get; set; }
        public decimal Importo { get; set; }
        public string Identificativo { get; set; }
        public int AnnoMeseDm { get; set; }
        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }
    }
}
