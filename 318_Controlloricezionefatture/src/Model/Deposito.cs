/*
 * Depot row for the depot combo, with its activity code when it has one.
 */
namespace Controlloricezionefatture.Model;

public partial class Deposito
{
    public int Id { get; set; }
    public string? Codice { get; set; }
    public string? Descrizione { get; set; }
    public byte? Attivita { get; set; }
}
