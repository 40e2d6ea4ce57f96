/*
 * Bank by ABI number with name, status and an optional Sostituto number. It has no Id property.
 */
namespace Libreria.Model
{
    public class tababi
    {
        public int Abi { get; set; }
        public string Descrizione { get; set; }
        public string Stato { get; set; }
        public int? Sostituto { get; set; }
    }
}
