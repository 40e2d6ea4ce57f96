/*
 * Plain data row for a sales price list: its numeric key, code and description.
 */
namespace Articoli.Model
{
    public class Listinovendita
    {
        #region declarations
        #endregion

        #region Metodi
        #endregion

        #region Properties

        public int Id { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        #endregion
    }
}
