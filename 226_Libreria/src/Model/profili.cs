/*
 * Entity Framework row for a profili record with a short key, a moduli navigation, and
 * moduliprofili, utenti and menuprofili lists that the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella profili
    /// </summary>
    public class profili
    {
        public short Id { get; set; }
        /// <summary>
        /// byte?, so it is null or between 0 and 255.
        /// </summary>
        public byte? ModuloPredefinito { get; set; }
        /// <summary>
        /// Non-nullable int, so a new profile reads 0 until it is set.
        /// </summary>
        public int LicenzaUso { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// These three flags are bool?, and null differs from false, so test them with == true or
        /// ?? false.
        /// </summary>
        public bool? AbilitazioneUpdate { get; set; }
        public bool? swMagModificaDocContabilizzato { get; set; }
        public bool? swMagVenditaSottocosto { get; set; }
        public virtual List<moduliprofili>? moduliprofili { get; set; }
        public virtual List<utenti>? utenti { get; set; }
        public virtual moduli moduli { get; set; }
        public virtual List<menuprofili>? menuprofili { get; set; }

        public profili()
        {
            this.moduliprofili = new List<moduliprofili>();
            this.utenti = new List<utenti>();
            this.menuprofili = new List<menuprofili>();
        }
    }
}
