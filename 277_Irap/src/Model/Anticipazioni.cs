/*
 * Pairs a month number with an amount; neither value is validated here.
 */
namespace Irap.Model
{
    public class Anticipazioni
    {
        public int Mese { get; set; }
        public decimal Importo { get; set; }
    }
}
