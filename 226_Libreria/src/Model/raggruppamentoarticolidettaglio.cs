/*
 * Detail row of a raggruppamentoarticoli, linked by the required IdRaggruppamento, that can name
 * an articoli and a gruppimerce. Both keys are nullable, so a row may carry either one, both or
 * neither, with tipoDettaglio held as a plain string.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raggruppamentoarticolidettaglio
    /// </summary>
    public class raggruppamentoarticolidettaglio
    {
        public int Id { get; set; }
        public int IdRaggruppamento { get; set; }
        public int? IdArticolo { get; set; }
        public int? IdGruppoMerceologico { get; set; }
        public string tipoDettaglio { get; set; }
        public virtual raggruppamentoarticoli raggruppamentoarticoli { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual gruppimerce gruppimerce { get; set; }
    }
}
