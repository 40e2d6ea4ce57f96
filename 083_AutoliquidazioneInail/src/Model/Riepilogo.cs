/*
 * Summary row per Pat and code, with nullable regulation and installment amounts that may be
 * absent.
 */
namespace AutoliquidazioneInail.Model;

public class Riepilogo
{
    public string Pat { get; set; }
    public string Codice { get; set; }
    public string Descrizione { get; set; }
    public decimal? ImportoRegolazione { get; set; }
    public decimal? ImportoRata { get; set; }
}
