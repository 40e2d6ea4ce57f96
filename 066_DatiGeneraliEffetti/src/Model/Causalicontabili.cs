/*
 * Plain record pairing an Id with a code and a description; none of its properties raise change
 * notices.
 */
using Libreria;

namespace DatiGeneraliEffetti.Model
{
    public class Causalicontabili
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
