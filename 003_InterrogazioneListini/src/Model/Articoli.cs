/*
 * Plain article record with auto-properties and no change notification, so a view bound to it does
 * not see values changed after binding.
 */
using System;

namespace InterrogazioneListini.Model
{
    /// <summary>
    /// One article as GetArticolo reads it, for the labels: codes, prices, VAT, image.
    /// </summary>
    public class Articoli
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public string CodiceCatalogo { get; set; }
        public string Produttore { get; set; }
        public int? tcIdColore { get; set; }
        /// <summary>
        /// Prices are decimal?, so an unset price stays null rather than reading as zero.
        /// </summary>
        public decimal? PrezzoAcquisto { get; set; }
        public decimal? PrezzoVendita { get; set; }
        public int? IdGruppoMerce { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public int? IdFornitoreAbituale { get; set; }
        public string CodiceIva { get; set; }
        /// <summary>
        /// swPrezziIvati and Id are non-nullable, so a new instance reads false and 0. The other
        /// numeric and date fields start as null.
        /// </summary>
        public bool swPrezziIvati { get; set; }
        public string AreaGeografica { get; set; }
        public int? AnnoProduzione { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public string TipoArticolo { get; set; }
        public string htlTipoServizio { get; set; }
        public decimal? CoefficienteCarico { get; set; }
        public string Immagine { get; set; }
    }
}
