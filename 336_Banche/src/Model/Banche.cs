/*
 * Plain in-memory bank record whose fields are copied from tababi rows.
 */
namespace Banche.Model
{
    public class Banche
    {
        public int Abi { get; set; }
        public string Descrizione { get; set; }
        public string Stato { get; set; }
        public int? Sostituto { get; set; }
    }
}
