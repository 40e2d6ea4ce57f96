/*
 * Row of the quadrosv table with exactly the same columns and navigations as quadrost2. The two
 * classes share no base type, so a column added to one is not carried to the other.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella quadrosv
    /// </summary>
    public class quadrosv
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        /// <summary>
        /// IdEstinto is int?, so a row may belong to the company alone with no soggettiestinti row
        /// attached. IdAzienda is a non-nullable short and stores 0 if never set.
        /// </summary>
        public int? IdEstinto { get; set; }
        public decimal? TrattenuteEffettutate { get; set; }
        public decimal? ImportiScomputo { get; set; }
        public decimal? VersamentiEccesso { get; set; }
        public decimal? CreditiScomputo { get; set; }
        public decimal? ImportoVersato { get; set; }
        public decimal? Interessi { get; set; }
        public decimal? ImportoSospensioneCovid { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual soggettiestinti soggettiestinti { get; set; }
    }
}
