/*
 * Lookup row made only of strings, keyed by Codice, with Settore, CodiceCNEL, SettoreCNEL,
 * MeseAttivazione and Riferimenti and no references.
 */
namespace Libreria.Model;

public class contrattiuniemens
{
    public string Codice { get; set; }

    public string Descrizione { get; set; }

    public string Settore { get; set; }

    public string CodiceCNEL { get; set; }

    public string SettoreCNEL { get; set; }

    public string MeseAttivazione { get; set; }

    public string Riferimenti { get; set; }
}
