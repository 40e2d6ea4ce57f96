/*
 * Flat summary row of plain auto-properties: identifiers, Dipendente text, a code with its
 * description, a TipoValore label and one decimal Valore.
 */
namespace Presenze.Model
{
    public class RiepilogoPresenze
    {
        public int IdRapporto { get; set; }
        public int Matricola { get; set; }
        public string Dipendente { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoValore { get; set; }
        public decimal Valore { get; set; }
    }
}
