/*
 * Pairs one exempt-share code with its pay amount inside DatiColonna.
 */
using Newtonsoft.Json;

namespace AutoliquidazioneInail.Model;

public class QuoteParzialmenteEsenti
{
    public string CodiceQuotaEsente { get; set; }
    public int RetribuzioneQuotaEsente { get; set; }
}
