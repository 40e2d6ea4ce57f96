/*
 * Entity Framework row for one line of a primanota entry under a codiciiva code, with Imponibile,
 * Imposta and two indetraibilita values.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella primanotaiva
    /// </summary>
    public class primanotaiva
    {
        public int Id { get; set; }
        public string CodiceIva { get; set; }
        public int? IdPrimaNota { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? Imposta { get; set; }
        public decimal? IndetraibilitaIva { get; set; }
        public decimal? IndetraibilitaCosti { get; set; }
        /// <summary>
        /// Both flags are bool?, so null, false and true are distinct states; a check like
        /// swOmaggio == true treats null as false.
        /// </summary>
        public bool? swStampaBollato { get; set; }
        public bool? swOmaggio { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual primanota primanota { get; set; }
    }
}
