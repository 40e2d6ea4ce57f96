/*
 * Records one payment Valore on a cassa document for a given tipiincassi type; Valore reads 0 when
 * unset.
 */
namespace Libreria.Model
{
    public class cassaincassi
    {
        public int Id { get; set; }
        public int IdCassa { get; set; }
        public int IdTipoIncasso { get; set; }
        public decimal Valore { get; set; }
    
        public virtual cassa cassa { get; set; }
        public virtual tipiincassi tipiincassi { get; set; }
    }
}
