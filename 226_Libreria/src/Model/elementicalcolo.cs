/*
 * Entity with no collections. It links one contratti and one elementiretributivi and stores a
 * decimal Valore together with the strings TipoValore and Operazione.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella elementicalcolo
    /// </summary>
    public class elementicalcolo
    {
        public int Id { get; set; }
        public int IdContratto { get; set; }
        public int IdElemento { get; set; }
        /// <summary>
        /// Progressivo is a byte, so it ranges from 0 to 255 and can never be null.
        /// </summary>
        public byte Progressivo { get; set; }
        public decimal Valore { get; set; }
        public string TipoValore { get; set; }
        public string Operazione { get; set; }
        public virtual contratti contratti { get; set; }
        public virtual elementiretributivi elementiretributivi { get; set; }
    }
}
