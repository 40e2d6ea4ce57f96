/*
 * Holds one record of plain read-write properties with no behavior of its own, derived from
 * ZENRELORModel; it carries the same members as StampaDettaglio except Acconto.
 */
using Libreria;
namespace PrevisioneIncassi.Model
{
    public class StampaScadenze: ZENRELORModel
    {
        /// <summary>
        /// Not nullable, so an unset value reads as DateTime.MinValue rather than null.
        /// </summary>
        public DateTime DataPagamento { get; set; }
        public string? Descrizione { get; set; }
        public int? IdClifor { get; set; }
        public int? CodiceClifor { get; set; }
        public string? DescrizioneClifor { get; set; }
        public int? IdCanale { get; set; }
        public string? DescrizioneCanale { get; set; }
        public int? IdMercato { get; set; }
        public string? DescrizioneMercato { get; set; }
        public string? Camera { get; set; }
        /// <summary>
        /// Reads as 0 when unset, since unlike the other int members it is not nullable.
        /// </summary>
        public int Progressivo { get; set; }
        public DateTime? DataArrivo { get; set; }
        public DateTime? DataPartenza { get; set; }
        public DateTime? DataScadenza { get; set; }
        public int? Pax { get; set; }
        public string? Arrangiamento { get; set; }
        public int? Presenze { get; set; }
        public decimal? ImportoPerconto { get; set; }
        public int? Rata { get; set; }
        public decimal? ImportoCliente { get; set; }
        public decimal? Totale { get; set; }

    }
}
