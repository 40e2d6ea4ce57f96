/*
 * Records the amount charged on a cassa document for one prenotazionicomponenti entry; both keys
 * are required ints that read 0 when unset.
 */
namespace Libreria.Model
{
    public class cassatassasoggiorno
    {
        public int Id { get; set; }
        public int IdCassa { get; set; }
        public int IdPrenotazioniComponenti { get; set; }
        public decimal Valore { get; set; }
    
        public virtual cassa cassa { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
    }
}
