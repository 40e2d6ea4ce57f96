/*
 * Data holder on the ZENRELORModel base whose auto-implemented setters raise no change
 * notification, so bindings see only the values present when they first read.
 */
using System;


namespace LibreriaMagazzino.Model
{
    public class Movimentimagazzinofifo : Libreria.ZENRELORModel      
    {
        
        public int Id { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public int IdDocumentoMagazzino { get; set; }
        public string? TipoRigo { get; set; }
        public string? EsistenzaQuantita { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Totale { get; set; }

    }

}
