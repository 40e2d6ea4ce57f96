/*
 * Entity pairing a string CodiceTabella with an int CodiceCampo and a Descrizione; it has no
 * navigations and no constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella exportcp
    /// </summary>
    public class exportcp
    {
        public int Id { get; set; }
        public string CodiceTabella { get; set; }
        public int CodiceCampo { get; set; }
        public string Descrizione { get; set; }
    }
}
