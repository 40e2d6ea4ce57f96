/*
 * Holds one company's identity and address fields; the view model keeps a list of these and finds
 * the current company by Id.
 */
using Libreria;

namespace GPDifferenzeTimbrature.Model
{
    public class Aziende : ZENRELORModel
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
    }
}
