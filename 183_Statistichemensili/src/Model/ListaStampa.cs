/*
 * Holds one printable row of monthly statistics as a flat class with no behaviour: the key fields
 * first, then twelve quantity and twelve value properties, one pair for each month. Every id and
 * amount member is nullable, so a row can leave any key part or any month empty.
 */
namespace Statistichemensili.Model
{
    /// <summary>
    /// One row of the monthly statistics: its key (product group, article, customer or supplier,
    /// destination, side and year, or "DIFF" for the difference from the year before) and the
    /// quantity and value of each month, 01 to 12.
    /// </summary>
    public class ListaStampa
    {
        /// <summary>
        /// TipoRichiesta and Esercizio are both text, so the side and the year of a row are
        /// compared as strings, not as numbers.
        /// </summary>
        public string TipoRichiesta { get; set; }
        public string Esercizio { get; set; }
        public int? IdGruppoMerceologico { get; set; }
        public string GruppoMerceologico { get; set; }
        public int? IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string Descrizione { get; set; }
        public string Articolo01 { get; set; }
        public string Articolo02 { get; set; }
        public string Produttore { get; set; }
        public string UnitaMisura { get; set; }
        public int? IdClifor { get; set; }
        public int? IdDestinazione { get; set; }
        public string RagionprineVane { get; set; }
        /// <summary>
        /// The two-digit suffix is the month number, so Quantita01 is January and Quantita12 is
        /// December; being nullable, an empty month stays distinct from a month worth zero.
        /// </summary>
        public decimal? Quantita01 { get; set; }
        public decimal? Quantita02 { get; set; }
        public decimal? Quantita03 { get; set; }
        public decimal? Quantita04 { get; set; }
        public decimal? Quantita05 { get; set; }
        public decimal? Quantita06 { get; set; }
        public decimal? Quantita07 { get; set; }
        public decimal? Quantita08 { get; set; }
        public decimal? Quantita09 { get; set; }
        public decimal? Quantita10 { get; set; }
        public decimal? Quantita11 { get; set; }
        public decimal? Quantita12 { get; set; }
        /// <summary>
        /// Valore01 to Valore12 follow the same numbering as the quantities, so month n of a row
        /// pairs Quantita n with Valore n.
        /// </summary>
        public decimal? Valore01 { get; set; }
        public decimal? Valore02 { get; set; }
        public decimal? Valore03 { get; set; }
        public decimal? Valore04 { get; set; }
        public decimal? Valore05 { get; set; }
        public decimal? Valore06 { get; set; }
        public decimal? Valore07 { get; set; }
        public decimal? Valore08 { get; set; }
        public decimal? Valore09 { get; set; }
        public decimal? Valore10 { get; set; }
        public decimal? Valore11 { get; set; }
        public decimal? Valore12 { get; set; }
    }
}
