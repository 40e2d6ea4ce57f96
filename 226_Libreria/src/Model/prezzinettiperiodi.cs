/*
 * Entity Framework row for a validity period of a prezzinetti record, bounded by two dates and
 * holding prezzinettiarticoli rows in a list the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prezzinettiperiodi
    /// </summary>
    public class prezzinettiperiodi
    {
        public int Id { get; set; }
        public int IdPrezziNetti { get; set; }
        /// <summary>
        /// Both bounds are non-nullable, so an unset date reads as DateTime.MinValue rather than
        /// null.
        /// </summary>
        public DateTime DataInizioValidita { get; set; }
        public DateTime DataFineValidita { get; set; }
        public virtual List<prezzinettiarticoli>? prezzinettiarticoli { get; set; }
        public virtual prezzinetti prezzinetti { get; set; }

        public prezzinettiperiodi()
        {
            this.prezzinettiarticoli = new List<prezzinettiarticoli>();
        }
    }
}
