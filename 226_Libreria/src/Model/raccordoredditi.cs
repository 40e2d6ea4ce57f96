/*
 * Row of the raccordoredditi table that ties a required IdVoceReddito to optional
 * IdSchedaContabile, IdSettoreAttivita and IdTassonomiaBilanci keys. It also holds a CodiceIva
 * string and three Tipo strings, with navigations to schedecontabili, codiciiva and
 * settoriattivita.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raccordoredditi
    /// </summary>
    public class raccordoredditi
    {
        public int Id { get; set; }
        /// <summary>
        /// IdVoceReddito has no navigation here, so it is stored and read only as a number.
        /// </summary>
        public int IdVoceReddito { get; set; }
        public int? IdSchedaContabile { get; set; }
        public string CodiceIva { get; set; }
        public string TipoOperazione { get; set; }
        public string TipoImportoPianoconti { get; set; }
        public string TipoClifor { get; set; }
        public short? IdSettoreAttivita { get; set; }
        public int? IdTassonomiaBilanci { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual settoriattivita settoriattivita { get; set; }
    }
}
