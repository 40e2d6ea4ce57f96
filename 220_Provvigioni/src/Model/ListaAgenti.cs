/*
 * Plain data holder for one agent row: integer identifiers and code plus optional text fields,
 * with no base class, validation or change notification.
 */
using Microsoft.VisualBasic;

namespace Provvigioni.Model
{
    public class ListaAgenti
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Codice { get; set; }
        public string? RagionprineVane { get; set; }
        public string? PartitaIva { get; set; }
        public string? CodiceFiscale { get; set; }
        public string? RicercaBreve { get; set; }
        public string? DescrizioneInterna { get; set; } 
        public int Idclifor { get; set; }
    }
}
