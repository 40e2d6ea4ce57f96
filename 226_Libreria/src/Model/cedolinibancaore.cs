/*
 * Holds one cedolinibancaore row with a non-nullable IdCedolini, an optional IdBancaOre and two
 * nullable decimal quotas, plus references to cedolini and bancaore. Int32? is the same type as
 * int?.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinibancaore
    /// </summary>
    public class cedolinibancaore
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        public Int32? IdBancaOre { get; set; }
        public decimal? QuotaMaturata { get; set; }
        public decimal? QuotaGoduta { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual bancaore bancaore { get; set; }
    }
}
