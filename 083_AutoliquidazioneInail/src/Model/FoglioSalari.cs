/*
 * One sheet of Application, combining the company header, one or two columns, totals and
 * submission data.
 */
using Newtonsoft.Json;

namespace AutoliquidazioneInail.Model;

public class FoglioSalari
{
    public AnagraficaDitta AnagraficaDitta { get; set; }
    public DatiColonna ColonnaUno { get; set; }
    /// <summary>
    /// ColonnaDue is left out of the JSON when null, so a one-column sheet sets only ColonnaUno.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public DatiColonna ColonnaDue { get; set; }
    public DatiFinali DatiFinali { get; set; }
    public DatiEsterni DatiEsterni { get; set; }
}
