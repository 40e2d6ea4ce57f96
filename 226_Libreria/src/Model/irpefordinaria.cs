/*
 * Entity Framework entity for the irpefordinaria table, each row pairing a Reddito with an
 * Aliquota for an Anno; all three fields are required.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella irpefordinaria
    /// </summary>
    public class irpefordinaria
    {
        public int Id { get; set; }
        public decimal Reddito { get; set; }
        public decimal Aliquota { get; set; }
        public int Anno { get; set; }
    }
}
