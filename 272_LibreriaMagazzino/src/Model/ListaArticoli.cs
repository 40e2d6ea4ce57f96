using Libreria;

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
    }
}
