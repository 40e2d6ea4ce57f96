/*
 * Holds one calculated row that must belong to a cedolini record through IdCedolini and may also
 * belong to a cedolinieventi record through IdCedoliniEventi. Its amounts are nullable decimals
 * and its periods are nullable date pairs. The cedolini and cedolinieventi navigations sit beside
 * those keys, and the constructor starts the autorizzazionecigdettaglio list empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinieventicalcoli
    /// </summary>
    public class cedolinieventicalcoli
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        /// <summary>
        /// This key is nullable while IdCedolini is not, so a row can exist for a cedolini record
        /// with no cedolinieventi record.
        /// </summary>
        public int? IdCedoliniEventi { get; set; }
        public decimal? ImportoIndennita { get; set; }
        public decimal? ImportoIntegrazione { get; set; }
        public decimal? MoltiplicatoreIntegrazione { get; set; }
        public decimal? ImportoTrattenuto { get; set; }
        public decimal? AssenzaLavoro { get; set; }
        public decimal? MaternitaDlgs151 { get; set; }
        public decimal? ImportoCarenzaInfortunio { get; set; }
        public decimal? MancatoLavoro { get; set; }
        public DateTime? DataInizioIndennita { get; set; }
        public DateTime? DataFineIndennita { get; set; }
        public short? DifferenzeAccredito { get; set; }
        public int? CodiceIndennita { get; set; }
        public string Tipo { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual cedolinieventi cedolinieventi { get; set; }
        public virtual List<autorizzazionecigdettaglio>? autorizzazionecigdettaglio { get; set; }

        /// <summary>
        /// Starting the list empty lets a new row take detail entries without a null check.
        /// </summary>
        public cedolinieventicalcoli()
        {
            this.autorizzazionecigdettaglio = new List<autorizzazionecigdettaglio>();
        }
    }
}
