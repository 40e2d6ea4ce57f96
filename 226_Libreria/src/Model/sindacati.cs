/*
 * Entity with descriptive, banking, address and code strings that owns sindacatiprofili and
 * cedolini lists, both empty on a new instance.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class sindacati
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Iban { get; set; }
        public string Indirizzo { get; set; }
        /// <summary>
        /// Codes are strings rather than numbers, so any leading zeros are kept as entered.
        /// </summary>
        public string CodiceComune { get; set; }
        public string CodiceUniemens { get; set; }
        public string CodiceUniemensRS { get; set; }

        public virtual List<sindacatiprofili> sindacatiprofili { get; set; }
        public virtual List<cedolini> cedolini { get; set; }

        public sindacati()
        {
            this.sindacatiprofili = new List<sindacatiprofili>();
            this.cedolini = new List<cedolini>();
        }
    }
}
