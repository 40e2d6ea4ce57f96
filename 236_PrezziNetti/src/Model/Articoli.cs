/*
 * Plain property bag for an article record, attached to a net-price article row through
 * Prezzinettiarticoli.Articolo. It has no base class, no change notification and no validation.
 * Only Id and swPrezziIvati are non-nullable; every other property may be null when unset.
 */
namespace PrezziNetti.Model
{
    public class Articoli
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        /// <summary>
        /// IdProduttore is a nullable Int16, unlike the other identifiers, which are nullable int.
        /// </summary>
        public Int16? IdProduttore { get; set; }
        public string? Descrizione { get; set; }
        public string? Produttore { get; set; }
        public int? tcIdColore { get; set; }
        public decimal? PrezzoAcquisto { get; set; }
        public decimal? PrezzoVendita { get; set; }
        public int? IdGruppoMerce { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public int? IdFornitoreAbituale { get; set; }
        public string? CodiceIva { get; set; }
        public bool swPrezziIvati { get; set; }
        public string? AreaGeografica { get; set; }
        public int? AnnoProduzione { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public string? TipoArticolo { get; set; }

        public string? htlTipoServizio { get; set; }

        public decimal? CoefficienteCarico { get; set; }

        public string? Immagine { get; set; }
    }
}
