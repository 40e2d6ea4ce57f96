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
        public virtual List<agenti>? agenti { get; set; }
        public virtual List<raggruppamentoarticolidettaglio>? raggruppamentoarticolidettaglio { get; set; }

        public raggruppamentoarticoli()
        {
            this.agenti = new List<agenti>();
            this.raggruppamentoarticolidettaglio = new List<raggruppamentoarticolidettaglio>();
        }
    }
}
