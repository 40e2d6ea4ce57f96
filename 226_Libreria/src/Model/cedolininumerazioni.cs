using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolininumerazioni
    /// </summary>
    public class cedolininumerazioni
    {
        public int Id { get; set; }
        public int IdCedoliniTipi { get; set; }
        public int IdRapportiLavoroVarianti { get; set; }
        /// <summary>C the payslip's page, P the attendance page, A a number kept but no longer tied to its payslip.</summary>
        public string Tipo { get; set; }
        public DateTime DataOra { get; set; }
        public int Pagina { get; set; }
        /// <summary>The validation number, from the CEDUTI counter of the studio (or of the activity's own numerator).</summary>
        public int Numero { get; set; }
        public virtual cedolinitipi cedolinitipi { get; set; }
        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }
    }
}
