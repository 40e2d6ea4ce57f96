using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella agentibudget - Budget annuale/mensile agenti
    /// </summary>
    public class agentibudget
    {
        /// <summary>
        /// Identificativo univoco 
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Codice agente nella tabella agenti 
        /// </summary>
        public int IdAgente { get; set; }
        /// <summary>
        /// Esercizio di riferimento del programma 
        /// </summary>
        public int Esercizio { get; set; }
        /// <summary>
        /// Mese di riferimento del budget (SE VUOTO BUDGET ANNUALE)
        /// </summary>
        public int? Mese { get; set; }
        /// <summary>
        /// Importo del budget
        /// </summary>
        public decimal? ImportoBudget { get; set; }
        /// <summary>
        /// The owning agent, linked by IdAgente. When Mese is null the row is the budget for the
        /// whole Esercizio.
        /// </summary>
        public virtual agenti agenti { get; set; }

    }
}
