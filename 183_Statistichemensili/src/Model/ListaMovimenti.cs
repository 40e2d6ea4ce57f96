using System;

namespace Statistichemensili.Model
{
    /// <summary>
    /// One customer or supplier movement line read by the provider (copied by name from its query).
    /// </summary>
    public class ListaMovimenti
    {
        public DateTime DataDocumento { get; set; }
        public string TipoRichiesta { get; set; }
        public int IdClifor { get; set; }
        public int? IdDocumentoMagazzino { get; set; }
        public string TipoRigo { get; set; }
        public int? IdArticolo { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? TotaleImponibile { get; set; }
        public int? IdDestinazione { get; set; }
        public int IdAgente { get; set; }
    }
}
