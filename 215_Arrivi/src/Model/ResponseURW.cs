/*
 * Result of a call: an outcome text plus any error text.
 */
namespace Arrivi.Model
{
    public class ResponseURW
    {
        #region Proprietà
        public string Esito { get; set; }
        public string Errori { get; set; }
        #endregion
    }
}
