/*
 * Records one temperature reading for a required deposito on a required date. The time,
 * temperature, maintenance flag and signing technician are optional. The date and the time of day
 * sit in separate DateTime and TimeSpan? fields.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella depositotemperature
    /// </summary>
    public class depositotemperature
    {
        public int Id { get; set; }
        public int IdDeposito { get; set; }
        public int? IdTecnicoFirma { get; set; }
        public decimal? Temperatura { get; set; }
        public DateTime DataRilevazioneTemperatura { get; set; }
        public TimeSpan? OraRilevazioneTemperatura { get; set; }
        public bool? swManutenzione { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual tecnici tecnici { get; set; }
    }
}
