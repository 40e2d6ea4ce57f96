/*
 * EF entity for table articolisostitutivi that pairs two required articoli rows, IdArticolo and
 * IdSostitutivo, with a Note string. Nothing here prevents the two keys from being equal.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articolisostitutivi
    /// </summary>
    public class articolisostitutivi
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int IdSostitutivo { get; set; }
        public string Note { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual articoli articoli_IdSostitutivo { get; set; }
    }
}
