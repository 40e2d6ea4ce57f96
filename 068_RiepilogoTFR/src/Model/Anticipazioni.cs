/*
 * Pairs an integer month with a decimal amount; neither value is range-checked.
 */
namespace RiepilogoTFR.Model
{
    public class Anticipazioni
    {
        public int Mese { get; set; }
        public decimal Importo { get; set; }
    }
}
