/*
 * Plain holder of five values, with no base class, change notification or validation.
 */
namespace PrezziNetti.Model
{
    public class Ricarica
    {
        public decimal PercentualeRicarica { get; set; }
        public int CifreArrotondamento { get; set;}
        public string TipoIncremento { get; set;}
        public int QuantitaScaglione { get; set;}
        public int IdDeposito { get; set;}
    }
}
