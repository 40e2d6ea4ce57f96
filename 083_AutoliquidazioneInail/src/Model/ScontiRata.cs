/*
 * One installment-discount code with its pay amount, listed in DatiColonna.ScontiRata.
 */
using Newtonsoft.Json;

namespace AutoliquidazioneInail.Model;

public class ScontiRata
{
    public string CodiceScontoRat { get; set; }
    public int RetribuzioneScontoRat { get; set; }
}
