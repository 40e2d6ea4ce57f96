/*
 * Holds one record of plain read-write properties with no logic of its own, on top of
 * ZENRELORModel; its members match StampaScadenze one for one and add Acconto.
 */
using Libreria;
namespace PrevisioneIncassi.Model
{
    public class StampaDettaglio: ZENRELORModel
    {
        /// <summary>
        /// Unlike most members it is not nullable, so an instance that never has it assigned keeps
        /// DateTime.MinValue.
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
        /// Also not nullable: it reads as 0 when left unset.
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
        public decimal? Acconto { get; set; }
    }
}
