/*
 * Holds one record with an integer id, a one-byte code, an optional description and optional start
 * and end dates.
 */
using Libreria;

namespace ContabilizzazioneDistinte.Model
{
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }

        public byte Codice { get; set; }

        public string? Descrizione { get; set; }

        public DateTime? DataInizioAttivita { get; set; }

        public DateTime? DataFineAttivita { get; set; }
    }
}
