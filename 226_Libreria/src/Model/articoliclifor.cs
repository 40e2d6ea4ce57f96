/*
 * EF entity for table articoliclifor that links a required articoli row to an optional clifor row.
 * It carries its own CodiceArticolo, BarCode and TipoBarCode.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articoliclifor
    /// </summary>
    public class articoliclifor
    {
        public int Id { get; set; }
        public int? IdCliente { get; set; }
        public int IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string BarCode { get; set; }
        public string TipoBarCode { get; set; }
        /// <summary>
        /// A byte? limits GiorniConsegna to 0–255, and null means no value is stored.
        /// </summary>
        public byte? GiorniConsegna { get; set; }
        public int? LottoMinimoOrdinabile { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
