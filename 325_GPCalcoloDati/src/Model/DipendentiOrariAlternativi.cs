/*
 * Holds one nullable IdGPCodiciOrario, collected in Dipendenti.ListaCodiciOrariAlternativi.
 */
namespace GPCalcoloDati.Model
{
    public class DipendentiOrariAlternativi
    {
        public int? IdGPCodiciOrario { get; set; }
    }
}
