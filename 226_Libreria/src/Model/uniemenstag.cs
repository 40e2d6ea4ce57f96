using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenstag
    /// </summary>
    public class uniemenstag
    {
        public int Id { get; set; }
        public int? IdUniemensazienda { get; set; }
        public int IdUniemensdipendenti { get; set; }
        public int? IdUniemensCIGAzienda { get; set; }
        public decimal? Importo { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? Valore { get; set; }
        public decimal? NumeroDipendenti { get; set; }
        public string Causale { get; set; }
        public short Tipo { get; set; }
        public virtual uniemensazienda uniemensazienda { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
        public virtual uniemenscigazienda uniemenscigazienda { get; set; }
    }
}
