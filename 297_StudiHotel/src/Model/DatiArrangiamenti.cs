/*
 * Data holder for one arrangement row of the yearly figures; Stampa hands a collection of these to
 * CaricaDati by ref and then to the report.
 */
namespace StudiHotel.Model
{
    public class DatiArrangiamenti
    {
        public int IdArrangiamento { get; set; }
        public string Codice { get; set; }  
        public string Descrizione { get; set; }
        public int Presenze { get; set; }
        public decimal Valore { get; set; }
        public decimal PercentualePresenze { get; set; }
        public decimal PercentualeRicavi { get; set; }  
        public decimal RicavoMedio { get; set; }
    }
}
