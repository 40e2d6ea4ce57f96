namespace Fatturato.Model
{
    /// <summary>
    /// One row of the turnover report: a customer or supplier and a year (or "DIFF", this year
    /// less the year before), its number of documents and its taxable amounts by kind of row.
    /// </summary>
    public class ListaStampa
    {
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Esercizio { get; set; }
        public int NumeroDocumenti { get; set; }
        public decimal Prodotti { get; set; }
        public decimal Servizi { get; set; }
        public decimal Extempor { get; set; }
        public decimal ScontoMerci { get; set; }
        public decimal Omaggio { get; set; }
        public decimal Spese { get; set; }
        public decimal Trasporto { get; set; }
        public decimal Imballo { get; set; }
        public decimal Reso { get; set; }
        public decimal Totale { get; set; }
    }
}
