/*
 * Holds one cancellation total: a code, a description, a whole-number value and a decimal amount.
 */
namespace Prenotazioni.Model
{
    public class TotaliCancellazione
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int Valore { get; set; }
        public decimal ValoreImporto { get; set; }
    }
}
