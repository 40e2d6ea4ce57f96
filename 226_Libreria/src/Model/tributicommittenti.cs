/*
 * Holds one tax code value, with a linked value, for a single committente payslip record.
 */
namespace Libreria.Model
{
    public class tributicommittenti
    {
        public int Id { get; set; }
        public int IdCedoliniCommittenti { get; set; }
        public string CodiceTributo { get; set; }
        public string SedeRegione { get; set; }
        public decimal Valore { get; set; }
        public decimal ValoreCollegato { get; set; }
    
        public virtual cedolinicommittenti cedolinicommittenti { get; set; }
    }
}
