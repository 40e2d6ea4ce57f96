using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella agentclifor - Associa le anagrafiche dell'agente ai clienti gestiti 
    /// Tabelle di collegamento: agenti, clifor
    /// </summary>
    public class agenticlifor
    {
        /// <summary>
        /// ID Tabella
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Identificativo dell'agente nella tabella Agenti
        /// </summary>
        public int IdAgenti { get; set; }
        /// <summary>
        /// Identificativo del cliente nella tabella anagrafiche Clifor 
        /// </summary>
        public int IdClifor { get; set; }
        /// <summary>
        /// Identificativo della destinazione del cliente
        /// </summary>
        public int? IdDestinazione { get; set; }
        /// <summary>
        /// clifordestinazioni is null when IdDestinazione is not set.
        /// </summary>
        public virtual agenti agenti { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual clifordestinazioni clifordestinazioni { get; set; }

    }
}
