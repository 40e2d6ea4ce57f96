namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Mapping row for a taxonomy entry. It has separate positive, negative and "Ni" targets, each
    /// with bridator own sign string.
    /// </summary>
    public class Raccorditassonomia
    {
        public int Id { get; set; }
        public int IdTassonomia { get; set; }
        public string Tipo { get; set; }
        /// <summary>
        /// The nullable ids are optional, and nothing here requires at least one of them to be set.
        /// </summary>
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
