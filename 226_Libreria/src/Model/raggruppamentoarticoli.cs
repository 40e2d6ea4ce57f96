/*
 * A named group with a colour, an image, a counter-sale order and two nullable switches. Its
 * raggruppamentoarticolidettaglio rows point back through IdRaggruppamento, agenti rows are
 * reached through the agenti list, and the constructor sets both lists empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raggruppamentoarticoli
    /// </summary>
    public class raggruppamentoarticoli
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public bool? swRaggruppamentoDefault { get; set; }
        public string Colore { get; set; }
        public string Immagine { get; set; }
        public bool? swRaggruppamentoTastiRapidi { get; set; }
        public int? OrdineVenditaBanco { get; set; }
        public virtual List<agenti>? agenti { get; set; }
        public virtual List<raggruppamentoarticolidettaglio>? raggruppamentoarticolidettaglio { get; set; }

        public raggruppamentoarticoli()
        {
            this.agenti = new List<agenti>();
            this.raggruppamentoarticolidettaglio = new List<raggruppamentoarticolidettaglio>();
        }
    }
}
