/*
 * Totals row with a code, a description and two nullable amounts, Incasso and Incasso99.
 */
namespace Venditabanco.Model
{
    public class ChiusuraIncassi
    {
        public int CodiceIncasso { get; set; }
        public string DescrizioneIncasso { get; set; }
        public decimal? Incasso { get; set; }
        public decimal? Incasso99 { get;set; }
    }
}
