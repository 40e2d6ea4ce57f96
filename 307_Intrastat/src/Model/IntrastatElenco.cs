/*
 * Plain list row extending ZENRELORModel: two ints, three nullable strings and a non-nullable
 * NumeroRighi count, with no logic.
 */
using Libreria;

namespace Intrastat.Model
{
    public class IntrastatElenco : ZENRELORModel
    {
        public int IdAzienda { get; set; }
        public int Codice { get; set; }
        public string? RagionprineVane { get; set; }
        public string? Modello { get; set; }
        public string? TipoOperazione { get; set; }
        public int NumeroRighi { get; set; }
    }
}
