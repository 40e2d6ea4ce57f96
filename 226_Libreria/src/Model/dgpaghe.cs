/*
 * Holds payroll settings: an ElementoScatti key that goes with the elementiretributivi navigation,
 * plus five nullable CodPres codes that are plain ints with no navigation of their own.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgpaghe
    /// </summary>
    public class dgpaghe
    {
        public int Id { get; set; }
        public int? ElementoScatti { get; set; }
        public int? CodPresFestivitaGoduta { get; set; }
        public int? CodPresFestivitaNonGoduta { get; set; }
        public int? CodPresLavoroFestivo { get; set; }
        public int? CodPresLavoroDomenicale { get; set; }
        public int? CodPresRiposo { get; set; }
        public virtual elementiretributivi elementiretributivi { get; set; }
    }
}
