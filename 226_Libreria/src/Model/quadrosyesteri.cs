/*
 * Row of the quadrosyesteri table with a required company key, six nullable SY016 amounts numbered
 * 010 to 015, and a navigation to aziende. Unlike quadrosy it has no IdEstinto column, so each row
 * is tied only to a company.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella quadrosyesteri
    /// </summary>
    public class quadrosyesteri
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public decimal? SY016010 { get; set; }
        public decimal? SY016011 { get; set; }
        public decimal? SY016012 { get; set; }
        public decimal? SY016013 { get; set; }
        public decimal? SY016014 { get; set; }
        public decimal? SY016015 { get; set; }
        public virtual aziende aziende { get; set; }
    }
}
