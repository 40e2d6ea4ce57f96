using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgpresenze
    /// </summary>
    public class dgpresenze
    {
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public int? Terminale { get; set; }
        public bool? swStatisticheDecimali { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual List<gprapportilavoro>? gprapportilavoro { get; set; }
        public virtual gpparametriterminale gpparametriterminale { get; set; }

        public dgpresenze()
        {
            this.gprapportilavoro = new List<gprapportilavoro>();
        }
    }
}
