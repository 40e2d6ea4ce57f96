/*
 * Lookup row pairing a byte ID, so at most 256 keys, with Descrizione.
 */
namespace Libreria.Model
{
    public class skin
    {
        public byte ID { get; set; }
        public string Descrizione { get; set; }
    }
}
