/*
 * One regulation-discount code with its pay amount, listed in DatiColonna.ScontiRegolazione.
 */
using Newtonsoft.Json;

namespace AutoliquidazioneInail.Model;

public class ScontiRegolazione
{
    public string CodiceScontoReg { get; set; }
    public int RetribuzioneScontoReg { get; set; }
}
