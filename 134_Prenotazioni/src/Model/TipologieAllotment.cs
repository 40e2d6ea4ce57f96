/*
 * Holds allotment room counts for one room type, with its link id and the original and guaranteed
 * counts.
 */
namespace Prenotazioni.Model
{
    public class TipologieAllotment
    {
        public int IdCtrhotelTipologia { get; set; }
        public int IdTipologia { get; set; }
        public int NumeroCamere { get; set; }
        public int NumeroCamereOrigine { get; set; }
        public int NumeroCamereGarantite { get; set; }
    }
}
