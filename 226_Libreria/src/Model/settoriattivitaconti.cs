/*
 * Row tying a sector, through the short IdSettore, to a Tipo and to two pianoconti references, one
 * through IdStruttura and one through Conto.
 */
namespace Libreria.Model
{
    public class settoriattivitaconti
    {
        public int Id { get; set; }
        public short IdSettore { get; set; }
        public int IdStruttura { get; set; }
        public string Tipo { get; set; }
        public int Conto { get; set; }

        public virtual settoriattivita settoriattivita { get; set; }
        public virtual pianoconti pianoconti_IdStruttura { get; set; }
        public virtual pianoconti pianoconti_Conto { get; set; }
    }
}
