/*
 * Plain data class for one Schedecontabili row; its Codice int and Descrizione string match by
 * name and type the Codice and Descrizione carried by SaldiContabili.
 */
#nullable disable

namespace ExportCPAzienda.Model
{
    public class Schedecontabili
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public string Natura { get; set; }
        public string ControlloSaldo { get; set; }
        public int? CostoIndeducibile { get; set; }
        public int? CostoRicavoEffettivo { get; set; }
        public bool? swCentroCosto { get; set; }
        public bool? IncassoCartaCreditoBancomat { get; set; }
        public int? ContoGirocontoBilancio { get; set; }
        public bool? Precaricato { get; set; }
    }
}
