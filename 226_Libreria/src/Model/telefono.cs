/*
 * Phone call record with extension, time, dialled number, count, duration, amount, setting time
 * and extension, a note and a charge code, optionally tied to an addebiti row through IdAddebito.
 */
using System;

namespace Libreria.Model
{
    public class telefono
    {
        public int Id { get; set; }
        public int? IdAddebito { get; set; }
        public string Tipo { get; set; }
        public int Interno { get; set; }
        public DateTime DataOra { get; set; }
        public string NumeroTelefono { get; set; }
        public int? Quantita { get; set; }
        /// <summary>
        /// Durata is a nullable TimeSpan, so a call can be stored without a length.
        /// </summary>
        public TimeSpan? Durata { get; set; }
        public decimal? Importo { get; set; }
        /// <summary>
        /// DataImpostazione is not nullable; when never set it reads DateTime.MinValue.
        /// </summary>
        public DateTime DataImpostazione { get; set; }
        public int? InternoImpostazione { get; set; }
        public string Note { get; set; }
        public string CodiceAddebito { get; set; }
        public virtual addebiti addebiti { get; set; }

    }
}
