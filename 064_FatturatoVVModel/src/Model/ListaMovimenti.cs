namespace Fatturato.Model
{
    /// <summary>
    /// One row of an invoicing document of the period, with its document (IdMovimento, type),
    /// its customer or supplier (Codice, name), its agent and the amounts of the row.
    /// </summary>
    public class ListaMovimenti
    {
        public int IdMovimento { get; set; }
        public string TipoDocumento { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public int? IdAgente { get; set; }
        public string TipoRigo { get; set; }
        public int? IdArticolo { get; set; }
        public string TipoArticolo { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? TotaleImponibile { get; set; }
    }
}
