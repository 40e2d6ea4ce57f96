/*
 * Plain row for one room line of a booking, giving the room type, period, count and number of
 * guests.
 */
using System;

namespace Arrivi.Model
{
    #region

    public class DettagliCamere
    {
        public int IdDettaglio { get; set; }
        public string Tipo { get; set; }
        /// <summary>
        /// Order, dates and room count may each be null; NumeroOspiti defaults to 0.
        /// </summary>
        public short? Ordine { get; set; }
        public string CameraTipologia { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public int? Quantita { get; set; }
        public int NumeroOspiti { get; set; }
    }
    #endregion

}
