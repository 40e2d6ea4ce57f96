/*
 * Minimal id and description pair with no base class, validation or change notification, filled
 * entirely by the caller.
 */
namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Centricosto
    /// </summary>
    public class Centricosto
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Centricosto()
        {
        }

        #endregion

        #region Proprietà

        public int Id { get; set; }

        public string Descrizione { get; set; }

        #endregion
    }
}
