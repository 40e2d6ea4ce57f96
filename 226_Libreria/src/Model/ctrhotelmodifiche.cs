/*
 * Records a required NumeroCamere count over a required DataInizio–DataFine span, optionally tied
 * to a ctrhotelriferimenti record and a tipologierisorse record. The class itself does not check
 * that DataFine falls on or after DataInizio.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelmodifiche
    /// </summary>
    public class ctrhotelmodifiche
    {
        public int Id { get; set; }
        public int? IdCtrhotelRiferimenti { get; set; }
        public int? IdTipologieRisorse { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int NumeroCamere { get; set; }
        public virtual ctrhotelriferimenti ctrhotelriferimenti { get; set; }
        public virtual tipologierisorse tipologierisorse { get; set; }
    }
}
