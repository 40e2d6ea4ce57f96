/*
 * A plain row keyed by IdArticolo and IdDeposito. It holds three stock figures plus optional lot,
 * expiry and serial details.
 */
using System;

namespace SituazioneScadenzeLottiMatricole.Model
{
    /// <summary>
    /// Inventory comparison of item stock against the sum of bridator lot stock.
    /// </summary>
    public class ListaInventario
    {
        public int IdArticolo { get; set; }
        public string Produttore { get; set; }
        public string Articolo { get; set; }
        public string DescrizioneArticolo { get; set; }
        public int IdDeposito { get; set; }
        public string Deposito { get; set; }
        public decimal EsistenzaArticolo { get; set; }
        public decimal EsistenzaLotti { get; set; }
        /// <summary>
        /// Stored, not computed. Nothing here keeps it equal to EsistenzaArticolo minus
        /// EsistenzaLotti, so whoever fills the row must set it (for example, 10 and 7 give 3).
        /// </summary>
        public decimal EsistenzaDifferenza { get; set; }
        public string Lotto { get; set; }
        public DateTime? DataScadenza { get; set; }
        public string Matricola { get; set; }


        #region Constructors

        public ListaInventario()
        {
        }

        #endregion
    }

}
