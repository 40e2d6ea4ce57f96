/*
 * Records one sanitation on a required DataSanificazione for a depositopulizie entry, with an
 * optional flag and an optional signing technician. Both keys are nullable.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella depositosanificazioni
    /// </summary>
    public class depositosanificazioni
    {
        public int Id { get; set; }
        public int? IdTecnicoFirma { get; set; }
        public int? IdDepositoPulizie { get; set; }
        public DateTime DataSanificazione { get; set; }
        public bool? swSanificazione { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual depositopulizie depositopulizie { get; set; }
    }
}
