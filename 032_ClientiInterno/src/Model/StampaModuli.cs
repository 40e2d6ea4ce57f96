using System;

namespace ClientiInterno.Model
{
    /// <summary>
    /// Report row of modules per customer with their expiry dates. There is no change notification,
    /// so it is read-only in practice.
    /// </summary>
    public class StampaModuli 
    {
        #region PROPRIETA'

        /// <summary>
        /// NUMERO DELLA LICENZA D'USO CLIENTE
        /// </summary>
        public short LicenzaUso { get; set; }
        /// <summary>
        /// NOME DELL'AZIENDA CLIENTE
        /// </summary>
        public string Cliente { get; set; }
        /// <summary>
        /// EMP5 IN LOCALE E STUDIO/OCCURSERS IN NETOP 
        /// </summary>
        public int? NumeroCedolini { get; set; }
        /// <summary>
        /// ID MODULO 
        /// </summary>
        public string Modulo { get; set; }
        /// <summary>
        /// DATA SCADENZA DEL MODULO
        /// </summary>
        public DateTime? DataScadenzaModulo { get; set; }




        #endregion
    }
}
