using System;

namespace Situazioneordini.Model
{
    /// <summary>
    /// One row of the orders situation report: a document line with its customer or supplier,
    /// article and deposit, its net price, and the quantities and values ordered, delivered, still
    /// to deliver and deliverable from stock.
    /// </summary>
    public class ListaStampa
    {
        public int IdClifor { get; set; }
        public int IdMovimentoMagazzino { get; set; }
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int? IdUnitaMisura { get; set; }
        public int? IdDeposito { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public short Sezionale { get; set; }
        public int Rigo { get; set; }
        public string CodiceArticolo { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string UnitaMisura { get; set; }
        public string CodiceDeposito { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Totale { get; set; }
        public decimal? QuantitaEvasa { get; set; }
        public decimal? QuantitaDaEvadere { get; set; }
        public decimal? TotaleDaEvadere { get; set; }
        public decimal? QuantitaEvadibile { get; set; }
        public decimal? TotaleEvadibile { get; set; }
    }
}
