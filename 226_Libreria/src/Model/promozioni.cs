/*
 * Entity Framework header for a promozioni record of one aziende record, valid between two dates
 * and owning promozioniarticoli rows in a list the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella promozioni
    /// </summary>
    public class promozioni
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public string CodicePromozione { get; set; }
        public string Descrizione { get; set; }
        public DateTime DataInizioValidita { get; set; }
        public DateTime DataFineValidita { get; set; }
        /// <summary>
        /// bool?: null is separate from false, so code that applies swPrezziIvati needs to pick a
        /// default for null.
        /// </summary>
        public bool? swPrezziIvati { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual List<promozioniarticoli>? promozioniarticoli { get; set; }

        public promozioni()
        {
            this.promozioniarticoli = new List<promozioniarticoli>();
        }
    }
}
