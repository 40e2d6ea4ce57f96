/*
 * Plain data holder mapping an origin id and code in a named Tabella to a destination id and code.
 */
using Libreria;


namespace Contratti.Model
{
    public class Travasi
    {
        public string Tabella { get; set; }
        public int IdOrigine { get; set; }
        public string CodiceOrigine { get; set; }
        public int IdDestinazione { get; set; }
        public string CodiceDestinazione { get; set; }



    }

}
