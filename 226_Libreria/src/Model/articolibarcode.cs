/*
 * EF entity for table articolibarcode that holds a BarCode string and its TipoBarCode for one
 * articoli row. IdArticolo is required. IdArticoliUnitaMisure is nullable, so a code need not
 * point at an articoliunitamisure row.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articolibarcode
    /// </summary>
    public class articolibarcode
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int? IdArticoliUnitaMisure { get; set; }
        public string BarCode { get; set; }
        public string TipoBarCode { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual articoliunitamisure articoliunitamisure { get; set; }
    }
}
