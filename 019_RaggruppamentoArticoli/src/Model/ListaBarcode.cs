/*
 * Pairs a barcode string with its article id, for the exact-match lookup in RicercaBarcode.
 */
namespace RaggruppamentoArticoli.Model
{
    public class ListaBarcode : Libreria.ZENRELORModel
    {
        #region Colonne in tabella
        public int IdArticolo { get; set; }
        public string CodiceBarCode { get; set; }
        #endregion
    }
}
