/*
 * Plain pair of a month number and a decimal amount.
 */
namespace ChiusureAnnuali.Model
{
    public class Anticipazioni
    {
        public int Mese { get; set; }
        public decimal Importo { get; set; }
    }
}
