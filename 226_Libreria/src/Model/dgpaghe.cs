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
        public virtual elementiretributivi elementiretributivi { get; set; }
    }
}
