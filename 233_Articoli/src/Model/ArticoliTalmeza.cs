/*
 * Flat data row for an article, holding text values for code, description, unit, group, producer,
 * subgroup, VAT code and barcode next to integer keys.
 */
namespace Articoli.Model
{
    public class ArticoliTalmeza
    {
        #region declarations
        #endregion

        #region Metodi
        #endregion

        #region Properties

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        public int? Pezzi { get; set; }

        public string UM { get; set; }

        public string Gruppo { get; set; }

        public string Produttore { get; set; }

        public string Sottogruppo { get; set; }

        public decimal? Provvigione { get; set; }

        public string CodiceIva { get; set; }

        public string BarCode { get; set; }

        /// <summary>
        /// The Id keys are non-nullable and read 0 when unset, unlike the nullable Pezzi and
        /// Provvigione.
        /// </summary>
        public int IdUM { get; set; }

        public int IdGruppo { get; set; }

        public int IdProduttore { get; set; }

        public int IdSottogruppo { get; set; }

        public int IdMarchio { get; set; }

        #endregion
    }
}
