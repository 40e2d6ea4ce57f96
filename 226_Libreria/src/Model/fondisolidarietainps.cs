/*
 * Entity with only an Id and a collection of fondisolidarietainpscontributi. The constructor sets
 * the collection to an empty list, so items can be added at once.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella fondisolidarietainps
    /// </summary>
    public class fondisolidarietainps
    {
        public int Id { get; set; }
        public virtual List<fondisolidarietainpscontributi>? fondisolidarietainpscontributi { get; set; }

        public fondisolidarietainps()
        {
            this.fondisolidarietainpscontributi = new List<fondisolidarietainpscontributi>();
        }
    }
}
