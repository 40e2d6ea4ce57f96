/*
 * Submission details attached to each FoglioSalari.
 */
using Newtonsoft.Json;

namespace AutoliquidazioneInail.Model;

public class DatiEsterni
{
    public string NumeroProtocollo { get; set; }
    public string IndicatoreFonte { get; set; }
    public string IndicatoreMetodo { get; set; }
    /// <summary>
    /// SedePresentazione, DataPresentazione and VersioneVSAL are left out of the JSON when null;
    /// the other three strings are written even when null.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public string SedePresentazione { get; set; }
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public string DataPresentazione { get; set; }
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public string VersioneVSAL { get; set; }
    public string SoftwareUtilizzato { get; set; }
}
