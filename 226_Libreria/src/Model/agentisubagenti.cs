using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella agentisubagenti - Agenti che hanno dei subagenti
    /// Tabelle di collegamento: agenti 
    /// </summary>
    public class agentisubagenti
    {
        /// <summary>
        /// Identificativo univoco 
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Agente che utilizza un subagente 
        /// </summary>
        public int IdAgente { get; set; }
        /// <summary>
        /// Agente da associare e da cui viene prelevata la percentuale master
        /// </summary>
        public int IdSubAgente { get; set; }
        /// <summary>
        /// Indica se le provvigioni maturano su quelle del subagente (sub) oppure sono calcolate in modo indipendente
        /// </summary>
        public string TipoCalcoloProvvigioni { get; set; }
        /// <summary>
        /// Percentuale master, determina la % di provvigioni da prelevare per i subagenti
        /// </summary>
        public decimal AliquotaProvvigione { get; set; }
        /// <summary>
        /// The two navigations over agenti match IdAgente and IdSubAgente, and pair with
        /// agentisubagenti and agentisubagenti_IdSubAgente on the agenti side.
        /// </summary>
        public virtual agenti agenti { get; set; }
        /// <summary>
        /// The sub-agent side of the link, by IdSubAgente.
        /// </summary>
        public virtual agenti agenti_IdSubAgente { get; set; }
    }
}
