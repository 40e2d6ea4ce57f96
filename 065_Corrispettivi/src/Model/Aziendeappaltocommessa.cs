/*
 * Plain property bag for one Aziendeappaltocommessa row, linked through IdAziendaAppalto, with no
 * base class, validation or change notification; Cantiere is nullable.
 */
namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Aziendeappaltocommessa
    /// </summary>
    public class Aziendeappaltocommessa
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Aziendeappaltocommessa()
        {
        }

        #endregion

        #region Proprietà

        public int Id { get; set; }

        public int IdAziendaAppalto { get; set; }

        public string Descrizione { get; set; }

        public int? Cantiere { get; set; }

        #endregion
    }
}
