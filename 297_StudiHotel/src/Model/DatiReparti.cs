/*
 * One row of figures per department; Stampa sends a collection of these through CaricaDati and
 * passes it to the report as its second data source.
 */
namespace StudiHotel.Model
{
    public class DatiReparti
    {
        public int IdReparto { get; set; }
        public string Descrizione { get; set; }
        public int Presenze { get; set; }
        public decimal Valore { get; set; }
        public decimal Percentuale { get; set; }
    }
}
