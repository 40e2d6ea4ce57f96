/*
 * A plain mapping row of auto-properties with no notification or validation. Settoriattivita's
 * lists hold a same-named class from LibreriaContabilita.Model through a using alias, not this
 * one.
 */
namespace BilancioCEE.Model
{
    public class Raccorditassonomia
    {
        public int Id { get; set; }
        public int IdTassonomia { get; set; }
        public string Tipo { get; set; }
        public short? IdSettoreAttivita { get; set; }
        public int? IdSchedaContabile { get; set; }
        public int? IdTassonomiaPositivo { get; set; }
        public int? IdTassonomiaNegativo { get; set; }
        public string SegnoPositivo { get; set; }
        public string SegnoNegativo { get; set; }
        public string TipoRaccordo { get; set; }
        public int? IdTassonomiaNi { get; set; }
        public string SegnoNi { get; set; }
    }
}
