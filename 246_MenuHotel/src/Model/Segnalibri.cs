/*
 * Holds one record of plain auto-properties. Unlike most model classes here it has no base class,
 * so setting a property raises no change notification and no validation runs.
 */
using Libreria;
using System.Net.Http.Json;

namespace MenuHotel.Model
{
    /// <summary>
    /// Class Segnalibri
    /// </summary>
    public class Segnalibri 
    {
        #region Properties and Attributes

        public int Id { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        public string NomeCampo { get; set; }

        public string NomeTabella { get; set; }

        public string TipoCampo { get; set; }

        public bool? swAnagrafica { get; set; }

        public string Modulo { get; set; }

        #endregion

    }
}
