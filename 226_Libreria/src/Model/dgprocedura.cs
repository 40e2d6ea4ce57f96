/*
 * Entity with one required LicenzaUso, an optional UltimaNotifica and six optional password
 * settings.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgprocedura
    /// </summary>
    public class dgprocedura
    {
        public int Id { get; set; }
        public int LicenzaUso { get; set; }
        public int? UltimaNotifica { get; set; }
        /// <summary>
        /// The password settings are byte?, so each one holds a value from 0 to 255, or null when
        /// it is not set.
        /// </summary>
        public byte? LunghezzaMinimaPassword { get; set; }
        public byte? PasswordLettereMaiuscole { get; set; }
        public byte? PasswordLettereMinuscole { get; set; }
        public byte? PasswordNumeri { get; set; }
        public byte? PasswordCaratteriSpeciali { get; set; }
        public byte? PasswordMinimoRegole { get; set; }
    }
}
