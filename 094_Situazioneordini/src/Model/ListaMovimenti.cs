using System;

namespace Situazioneordini.Model
{
    /// <summary>
    /// One article line of an order or commitment document, with its document's header data
    /// (copied by name from the movement query) and the registry id of its customer or supplier.
    /// </summary>
    public class ListaMovimenti
    {
        public int Id { get; set; }
        public int IdMovimentoMagazzino { get; set; }
        public short Sezionale { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public int? IdClifor { get; set; }
        public int? IdDeposito { get; set; }
        public int IdAnagrafica { get; set; }
        public int Rigo { get; set; }
        public int? IdArticolo { get; set; }
        public int? IdUnitaMisura { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? TotaleImponibile { get; set; }
    }
}
