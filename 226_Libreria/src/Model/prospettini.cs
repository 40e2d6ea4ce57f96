/*
 * Entity Framework row for a prospettini record with a NumeroProspetto and descriptions, owning
 * prospettiniesercizio and tassonomianiesercizio lists that the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prospettini
    /// </summary>
    public class prospettini
    {
        public int Id { get; set; }
        public string? Descrizione { get; set; }
        public string? DescrizioneBreve { get; set; }
        /// <summary>
        /// Non-nullable, so every record has a number, 0 by default, whereas the text fields are
        /// nullable strings.
        /// </summary>
        public int NumeroProspetto { get; set; }
        public string? TipoBilancio { get; set; }
        public virtual List<prospettiniesercizio>? prospettiniesercizio { get; set; }
        public virtual List<tassonomianiesercizio>? tassonomianiesercizio { get; set; }

        public prospettini()
        {
            this.prospettiniesercizio = new List<prospettiniesercizio>();
            this.tassonomianiesercizio = new List<tassonomianiesercizio>();
        }
    }
}
