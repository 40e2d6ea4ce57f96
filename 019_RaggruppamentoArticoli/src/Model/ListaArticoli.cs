/*
 * Holds one row of the article list as plain auto-properties, with nullable producer and group
 * ids; the view model fills its ListaArticoli from the provider's GetListaArticoli.
 */
namespace RaggruppamentoArticoli.Model
{
    public class ListaArticoli : Libreria.ZENRELORModel
    {
        #region Colonne tabella
        public int Id { get; set; }
        public string Codice { get; set;}
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public string Produttore { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string CodiceIva { get; set; }
        public string TipoArticolo { get; set; }
        public string htlTipoServizio { get; set; }
        public string UnitaMisura { get; set; }
        #endregion
    }
}
