/*
 * One report row per pair of article and supplier: the last unit price, summed quantity and value,
 * their rounded ratio, and how many movement rows were added in.
 */
namespace Confrontoprezzi.Model
{
    public class ListaStampa
    {
        public int IdArticolo { get; set; }
        public int IdFornitore { get; set; }
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string Fornitore { get; set; }
        public decimal CostoUltimo { get; set; }
        public decimal Quantita { get; set; }
        public decimal TotaleValore { get; set; }
        public decimal CostoMedio { get; set; }
        public int NumeroDocumenti { get; set; }
    }
}
