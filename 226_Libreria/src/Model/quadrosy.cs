/*
 * Holds one row of the quadrosy table: a required company key, an optional soggettiestinti key and
 * forty-three nullable amount columns named SY plus six digits. It has navigations to
 * soggettiestinti and aziende. Entity Framework maps each amount to its column by property name,
 * so renaming a property points it at a different column, while moving declarations around changes
 * nothing in which value lands where.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella quadrosy
    /// </summary>
    public class quadrosy
    {
        public int Id { get; set; }
        public int? IdEstinto { get; set; }
        public short IdAzienda { get; set; }
        /// <summary>
        /// Every SY value is decimal?, so an empty column reads as null rather than 0. Code that
        /// totals them with + gets null if any one is null (10m + null is null), unless each
        /// operand is coalesced with ?? 0.
        /// </summary>
        public decimal? SY002003 { get; set; }
        public decimal? SY002004 { get; set; }
        public decimal? SY003003 { get; set; }
        public decimal? SY003004 { get; set; }
        public decimal? SY004003 { get; set; }
        public decimal? SY004004 { get; set; }
        public decimal? SY005003 { get; set; }
        public decimal? SY005004 { get; set; }
        public decimal? SY006003 { get; set; }
        public decimal? SY006004 { get; set; }
        /// <summary>
        /// The SY007 group steps its last three digits 002, 004, 006, 008 and 010, unlike the
        /// paired 003/004 columns declared above it.
        /// </summary>
        public decimal? SY007002 { get; set; }
        public decimal? SY007004 { get; set; }
        public decimal? SY007006 { get; set; }
        public decimal? SY007008 { get; set; }
        public decimal? SY007010 { get; set; }
        /// <summary>
        /// From here the properties are declared grouped by their last three digits: SY008002 to
        /// SY011002 first, then the ...004 set, and so on. They are not in numeric order, and the
        /// order has no effect on the column mapping.
        /// </summary>
        public decimal? SY008002 { get; set; }
        public decimal? SY009002 { get; set; }
        public decimal? SY010002 { get; set; }
        public decimal? SY011002 { get; set; }
        public decimal? SY008004 { get; set; }
        public decimal? SY009004 { get; set; }
        public decimal? SY010004 { get; set; }
        public decimal? SY011004 { get; set; }
        public decimal? SY008006 { get; set; }
        public decimal? SY009006 { get; set; }
        public decimal? SY010006 { get; set; }
        public decimal? SY011006 { get; set; }
        public decimal? SY008008 { get; set; }
        public decimal? SY009008 { get; set; }
        public decimal? SY010008 { get; set; }
        public decimal? SY011008 { get; set; }
        public decimal? SY008010 { get; set; }
        public decimal? SY009010 { get; set; }
        public decimal? SY010010 { get; set; }
        public decimal? SY011010 { get; set; }
        public decimal? SY012002 { get; set; }
        public decimal? SY013002 { get; set; }
        public decimal? SY014002 { get; set; }
        public decimal? SY015002 { get; set; }
        public decimal? SY012003 { get; set; }
        public decimal? SY013003 { get; set; }
        public decimal? SY014003 { get; set; }
        public decimal? SY015003 { get; set; }
        public virtual soggettiestinti soggettiestinti { get; set; }
        public virtual aziende aziende { get; set; }
    }
}
