/*
 * Plain record with non-nullable strings and an int Codice. Unlike the ZENRELORModel classes, it
 * raises no change notifications.
 */
using Libreria;

namespace Agenti.Model
{
    public class ClientiFornitori
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public int Codice { get; set; }
        public string RicercaBreve { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string DescrizioneInterna { get; set; }
        
        
    }
}
