/*
 * Entity Framework row giving per-Esercizio settings for a prospettini record: section flags, a
 * row count, an order, a parent number and a string-field count.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prospettiniesercizio
    /// </summary>
    public class prospettiniesercizio
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable, so a settings row can exist without a prospettini parent.
        /// </summary>
        public int? IdProspetto { get; set; }
        public int Esercizio { get; set; }
        public bool? swIntroduzione { get; set; }
        public bool? swCommento { get; set; }
        public bool? swConformita { get; set; }
        public bool? swMovimenti { get; set; }
        public int NumeroRighi { get; set; }
        public int? Ordine { get; set; }
        /// <summary>
        /// IdParent has no navigation property here, so the parent row has to be looked up from
        /// this number.
        /// </summary>
        public int? IdParent { get; set; }
        public int? IdTassonomiaMultipli { get; set; }
        public int? NumeroCampiStringa { get; set; }
        public virtual prospettini prospettini { get; set; }
    }
}
