/*
 * Plain row describing one charge inside a booking's details: its type, dates, arrangement,
 * quantity and value.
 */
using System;

namespace Arrivi.Model
{
    #region

    public class DettagliAddebiti
    {
        public int IdDettaglio { get; set; }
        public string Tipo { get; set; }
        public DateTime DataInizio { get; set; }
        /// <summary>
        /// DataFine is nullable while DataInizio is not, so a row can have a start date with no end
        /// date.
        /// </summary>
        public DateTime? DataFine { get; set; }
        public string Arrangiamento { get; set; }
        public decimal Quantita { get; set; }
        public decimal Valore { get; set; }
        public string TipoAddebito { get; set; }
        public string Addebito { get; set; }

    }
    #endregion

}
