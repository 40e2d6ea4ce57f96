/*
 * Tourist-tax period of a facility, starting at a day and month. The percentage applied is stored
 * as a whole number, and no year is stored.
 */
namespace Libreria.Model
{
    public class struttureperioditassa
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int GiornoInizio { get; set; }
        public int MeseInizio { get; set; }
        public int PercentualeApplicata { get; set; }

        public virtual strutturericettive strutturericettive { get; set; }
    }
}
