/*
 * Stores one authorisation line under a uniemensdipendenti record. The hours are a decimal, so
 * fractional hours are kept.
 */
namespace Libreria.Model
{
    public class uniemensautorizcig
    {
        public int Id { get; set; }
        public int IdUniemensdipendenti { get; set; }
        public string Causale { get; set; }
        public string NumeroAutorizzazione { get; set; }
        public decimal NumeroOre { get; set; }
    
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
