/*
 * Holds one commesse row that must reference a tecnici record through IdTecnico and may reference
 * a clientiinterno record and an articoli record through IdClienteInterno and IdProdotto.
 * TempiPrevisti and Importo are optional decimals, and the constructor starts the assegnazioni
 * list empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella commesse
    /// </summary>
    public class commesse
    {
        public int Id { get; set; }
        public int? IdClienteInterno { get; set; }
        public int? IdProdotto { get; set; }
        public int IdTecnico { get; set; }
        public decimal? TempiPrevisti { get; set; }
        public decimal? Importo { get; set; }
        public virtual clientiinterno clientiinterno { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual List<assegnazioni>? assegnazioni { get; set; }

        public commesse()
        {
            this.assegnazioni = new List<assegnazioni>();
        }
    }
}
