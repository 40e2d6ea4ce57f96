/*
 * Plain data row with no Id and no behaviour: a non-nullable Anno plus four nullable values.
 */
namespace Intrastat.Model
{
    public class Comuni
    {
        public int Anno { get; set; }
        public string? CodiceCatastale { get; set; }
        public string? Descrizione { get; set; }
        public byte? LunghezzaPartitaIva { get; set; }
        public string? CodiceIntra { get; set; }
    }
}
