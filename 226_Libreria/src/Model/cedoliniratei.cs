/*
 * Records one instalment amount, ImportoRata, linking a cedolini row to a rapportilavororatei row
 * through the two Id fields and their navigation properties.
 */
using System;

namespace Libreria.Model
{
    public partial class cedoliniratei
    {
        public int Id { get; set; }
        public int IdRapportiLavoroRatei { get; set; }
        public int IdCedolini { get; set; }
        public decimal ImportoRata { get; set; }
        /// <summary>
        /// Three states: null, true or false; nothing in the class maps null to either value.
        /// </summary>
        public Nullable<bool> swPagato { get; set; }
        public virtual rapportilavororatei rapportilavororatei { get; set; }
        public virtual cedolini cedolini { get; set; }
    }
}
