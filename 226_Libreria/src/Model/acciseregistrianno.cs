using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
namespace Libreria.Model
{
	/// <summary>
	/// ENTITY FRAMEWORK
	/// Tabella dei movimenti anno
	/// </summary>
	public class acciseregistrianno
    {
        /// <summary>
        /// ID Tabella dei movimenti anno
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Restituisce il tipo di registro
        /// </summary>
        public int IdAcciseRegistro { get; set; }
        /// <summary>
        /// Restituisce l'esercizio di competenza
        /// </summary>
        public int Esercizio { get; set; }
        /// <summary>
        /// Protocollo del registro
        /// </summary>
        public string ProtocolloRegistro { get; set; }
        /// <summary>
        /// Anno di protocollo del registro
        /// </summary>
        public int AnnoRegistro { get; set; }
        /// <summary>
        /// Parent register, linked by IdAcciseRegistro.
        /// </summary>
        public virtual acciseregistri acciseregistri { get; set; }

    }
}
