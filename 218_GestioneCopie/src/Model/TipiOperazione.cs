/*
 * Code and description pair for an operation type, with no logic.
 */
namespace GestioneCopie.Model;

public class TipiOperazione {
    public string Codice { get; set; }
    public string Descrizione { get; set; }
}
