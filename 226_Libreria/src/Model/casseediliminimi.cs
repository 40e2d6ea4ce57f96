/*
 * Holds one casseediliminimi row: two nullable decimal amounts and a CodiceLivello string. It
 * links to casseedili through an optional int? key, so a row may have no parent.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella casseediliminimi
    /// </summary>
    public class casseediliminimi
    {
        public int Id { get; set; }
        public int? IdCassaEdile { get; set; }
        public decimal? MinimoConvenzionale { get; set; }
        public decimal? ContributoPrevedi { get; set; }
        public string CodiceLivello { get; set; }
        public virtual casseedili casseedili { get; set; }
    }
}
