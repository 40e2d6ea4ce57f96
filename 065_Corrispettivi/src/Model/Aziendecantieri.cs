/*
 * Plain property bag for one Aziendecantieri row with no base class or change notification;
 * IdAzienda is a short while Id is an int.
 */
namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Aziendecantieri
    /// </summary>
    public class Aziendecantieri
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Aziendecantieri()
        {
        }

        #endregion

        #region Proprietà

        public int Id { get; set; }

        public short IdAzienda { get; set; }

        public string Descrizione { get; set; }

        #endregion
    }
}
