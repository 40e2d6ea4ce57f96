/*
 * Holds one line of a warehouse document as returned by the provider's movement query. It carries
 * the document's sezionale, date, number and type, the client or supplier and depots, and the line
 * number and type. It also has the article, unit, unit price, three discounts plus a discount
 * amount, quantity and taxable total. The price comparison reads only IdArticolo, IdClifor,
 * PrezzoUnitario, Quantita and TotaleImponibile.
 */
using System;

namespace Confrontoprezzi.Model
{
    public class ListaMovimenti
    {
        public int Id { get; set; }
        public int IdMovimentoMagazzino { get; set; }
        public byte Sezionale { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        /// <summary>
        /// The comparison keeps a row only if this value is among the selected suppliers; a null
        /// value never matches.
        /// </summary>
        public int? IdClifor { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdDepositoCollegato { get; set; }
        public string DepositoScarico { get; set; }
        public string DepositoCarico { get; set; }
        public string RagionprineVane { get; set; }
        public int IdDocumentoMagazzino { get; set; }
        public string DocumentoMagazzino { get; set; }
        public string TipoDocumento { get; set; }
        public int Rigo { get; set; }
        public string TipoRigo { get; set; }
        public int? IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public int? IdUnitaMisura { get; set; }
        public string UnitaMisura { get; set; }
        /// <summary>
        /// Each matching row overwrites the last cost of its article and supplier; Quantita and
        /// TotaleImponibile are summed instead.
        /// </summary>
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? TotaleImponibile { get; set; }
    }
}
