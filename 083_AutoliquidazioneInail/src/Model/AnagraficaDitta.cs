/*
 * Plain data holding a company's header fields for one FoglioSalari, written out through Json.NET.
 */
using Newtonsoft.Json;

namespace AutoliquidazioneInail.Model;

public class AnagraficaDitta
{
    public string TipoRecord { get; set; }
    public int AnnoCompetenza { get; set; }
    public string SedeInail { get; set; }
    public string RagionprineVane { get; set; }
    public int CodiceDitta { get; set; }
    public string ControcodiceDitta { get; set; }
    public string CodiceFiscale { get; set; }
    public string IndicatoreRichiestaRateazione { get; set; }
    public string IndicatorePossessoBenefici296 { get; set; }
    /// <summary>
    /// Only these two percentages are left out of the JSON when null; unset strings are written as
    /// null and unset ints as 0.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public int? PercentualeRiduzioneZoneMontane { get; set; }
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public int? PercentualeRiduzioneZoneSvantaggiate { get; set; }
}
