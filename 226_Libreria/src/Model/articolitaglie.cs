/*
 * EF entity for table articolitaglie that links a required articoli row to an optional
 * IdRaggruppamentoTaglie value and a tagliecoloritb navigation.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articolitaglie
    /// </summary>
    public class articolitaglie
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int? IdRaggruppamentoTaglie { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual tagliecoloritb tagliecoloritb { get; set; }
    }
}
