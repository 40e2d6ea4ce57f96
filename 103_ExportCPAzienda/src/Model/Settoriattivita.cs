/*
 * Plain data class for one Settoriattivita row; its short Id has the type of
 * Clifor.IdSettoreAttivita, while Codice and Descrizione are strings.
 */
#nullable disable

namespace ExportCPAzienda.Model
{
    public class Settoriattivita
    {
        public short Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? ContoCliente { get; set; }
        public int? ContoFornitore { get; set; }
        public int? ContoSocio { get; set; }
        public bool? swPredefinito { get; set; }
        public bool? swSettoreGruppi { get; set; }
        public bool? swRegimeSpeciale { get; set; }
    }
}
