/*
 * Holds one room-type row of a booking sheet, keyed by a detail hash code, with a quantity and a
 * guest count.
 */
namespace Prenotazioni.Model
{
    public class Schedatipologie
    {
        public int CodiceHashDettaglio { get; set; }
        public string CodiceTipologia { get; set; }
        public string DescrizioneTipologia { get; set; }
        public int Quantita { get; set; }
        public int NumeroOspiti { get; set; }
    }
}
