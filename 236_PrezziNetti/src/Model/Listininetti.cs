/*
 * Derives from ZENRELORModel but uses plain auto-properties, so no setter here calls
 * OnPropertyChanged.
 */
namespace PrezziNetti.Model
{
    public class Listininetti : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public string? CodiceListino { get; set; }
        public int? IdFornitore { get; set; }
        public string? Descrizione { get; set; }
        public bool swPrezziIvati { get; set; }

        public string? RagionprineVane { get; set; }
    }
}
