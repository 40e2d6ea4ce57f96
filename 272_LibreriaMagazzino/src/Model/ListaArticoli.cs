using Libreria;
using System;
using System.Collections.ObjectModel;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Light article row for lists, without prices or stock.
    /// </summary>
    public class ListaArticoli : ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public string Produttore { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string CodiceIva { get; set; }
        /// <summary>
        /// TipoArticolo and htlTipoServizio are carried so lists can filter by type.
        /// </summary>
        public string TipoArticolo { get; set; }
        public string htlTipoServizio { get; set; }
        public string UnitaMisura { get; set; }
        public int? IdUnitaMisura { get; set; }
        public string GruppoMerceologico { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public int? IdFornitoreAbituale { get; set; }
        public decimal? Capacita { get; set; }
        public string AreaGeografica { get; set; }
        public int? AnnoProduzione { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        /// <summary>
        /// One barcode of the article: a list read by barcode holds one row for each.
        /// </summary>
        public string CodiceBarre { get; set; }
        /// <summary>
        /// The article's other units of measure; null until the reader fills it.
        /// </summary>
        public ObservableCollection<Articoliunitamisure> ListaUnitaMisure { get; set; }
    }
}
