/*
 * Entity Framework entity for the movimenticosti table, assigning a nullable Importo of one
 * required primanotaconti row to an optional centricosto, aziendeappaltocommessa and
 * aziendecantieri.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimenticosti
    /// </summary>
    public class movimenticosti
    {
        public int Id { get; set; }
        public int? IdCentroCosto { get; set; }
        public int? IdAppaltoCommessa { get; set; }
        public int? IdCantiere { get; set; }
        public int IdPrimaNotaConti { get; set; }
        /// <summary>
        /// Importo is decimal?, so null and zero are distinct values when rows are summed.
        /// </summary>
        public decimal? Importo { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
        public virtual primanotaconti primanotaconti { get; set; }
    }
}
