/*
 * Plain data row holding a barcode with the code, producer and description of an article that
 * carries it.
 */
namespace Articoli.Model
{
    public class BarcodeDoppi
    {
        #region Metodi
        #endregion

        #region Properties

        public string Barcode { get; set; }

        public string Codice { get; set; }

        public string Produttore { get; set; }

        public string Descrizione { get; set; }

        #endregion
    }
}
