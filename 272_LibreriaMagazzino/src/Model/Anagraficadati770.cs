/*
 * Plain data holder keyed by IdAnagrafica, with no logic and no change notification. Every amount
 * is a nullable decimal, so a missing figure stays null instead of becoming zero. The cassa
 * previdenza fields come as two pairs, a plain one and an 02 one, each with a contribution and a
 * type.
 */
namespace LibreriaMagazzino.Model
{
    public class Anagraficadati770
    {
        public int IdAnagrafica { get; set; }
        public decimal? RitenutaAcconto { get; set; }
        public decimal? BaseImponibile { get; set; }
        public string CodiceTributo { get; set; }
        public string IdCodiciIva { get; set; }        
        public decimal? ContributoCassaPrevidenza { get; set; }
        public decimal? Enasarco { get; set; }
        public string CausalePagamento { get; set; }
        public string CodiciIvaSpeseAnticipate { get; set; }        
        public decimal? BaseImponibileEnasarco { get; set; }
        public string TipoCassaPrevidenza { get; set; }        
        public decimal? MassimaleEnasarco { get; set; }
        public decimal? ContributoCassaPrevidenza02 { get; set; }        
        public string TipoCassaPrevidenza02 { get; set; }
    }
}
