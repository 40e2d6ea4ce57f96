/*
 * Plain data row tying a customer code and the RagionprineVane text to a price list's code and
 * description.
 */
namespace Articoli.Model
{
    public class ListiniCliente
    {
        #region declarations

        #endregion
        #region Metodi
        #endregion

        #region Properties
        public int CodiceCliente { get; set; }

        public string RagionprineVane { get; set; }
        public string CodiceListino { get; set; }

        public string DescrizioneListino { get; set; }

        #endregion
    }
}
