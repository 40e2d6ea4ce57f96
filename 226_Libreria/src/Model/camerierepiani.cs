/*
 * Assigns the tecnici record given by IdCameriera to the risorse range from IdCameraInizio to
 * IdCameraFine, between DataInizio and DataFine in one structure, with a flag for each weekday.
 */
namespace Libreria.Model
{
    using System;

    public class camerierepiani
    {
        public int Id { get; set; }
        public int IdCameriera { get; set; }
        /// <summary>
        /// Both dates are non-nullable DateTime values, so an unset one reads as DateTime.MinValue
        /// rather than null.
        /// </summary>
        public System.DateTime DataInizio { get; set; }
        public System.DateTime DataFine { get; set; }
        public int IdCameraInizio { get; set; }
        public int IdCameraFine { get; set; }
        /// <summary>
        /// GiornoTutti sits beside the seven single-day flags and nothing in this class keeps them
        /// consistent, so a reader must choose which one wins.
        /// </summary>
        public Nullable<bool> GiornoTutti { get; set; }
        public Nullable<bool> GiornoLunedi { get; set; }
        public Nullable<bool> GiornoMartedi { get; set; }
        public Nullable<bool> GiornoMercoledi { get; set; }
        public Nullable<bool> GiornoGiovedi { get; set; }
        public Nullable<bool> GiornoVenerdi { get; set; }
        public Nullable<bool> GiornoSabato { get; set; }
        public Nullable<bool> GiornoDomenica { get; set; }
        public int IdStrutturaRicettiva { get; set; }
    
        public virtual tecnici tecnici { get; set; }
        /// <summary>
        /// Two references share the risorse type, so each carries its key name as a suffix to tell
        /// the start room from the end room.
        /// </summary>
        public virtual risorse risorse_IdCameraInizio { get; set; }
        public virtual risorse risorse_IdCameraFine { get; set; }
        public virtual strutturericettive strutturericettive { get; set; }
    }
}
