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
        public virtual cedolinitipi cedolinitipi { get; set; }
        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }
    }
}
