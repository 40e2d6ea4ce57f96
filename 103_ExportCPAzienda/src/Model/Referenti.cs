#nullable disable

namespace ExportCPAzienda.Model
{
    /// <summary>
    /// Link row between an anagrafica entry and another entry acting as bridator contact person. Both
    /// ends are anagrafica ids.
    /// </summary>
    public class Referenti
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        /// <summary>
        /// Holds another anagrafica id. Referentiexport takes the contact's name and phone fields
        /// from that record.
        /// </summary>
        public int IdReferente { get; set; }
        public bool? swReferenteScaricoMerce { get; set; }
        public bool? swAbilitato { get; set; }
    }
}
