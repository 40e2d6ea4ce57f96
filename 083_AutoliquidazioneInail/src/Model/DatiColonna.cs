/*
 * One column of a FoglioSalari: position code, tariff item, a date range kept as strings, the
 * total pay, and optional lists of discount and exempt-share entries.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace AutoliquidazioneInail.Model;

public class DatiColonna
{
    public int CodicePat { get; set; }
    public string ControcodicePat { get; set; }
    public string VoceDiTariffa { get; set; }
    public string GestioneInquadramento {  get; set; }
    public string DataDal { get; set; }
    public string DataAl { get; set; }
    public int RetribuzioniTotaliA { get; set; }
    /// <summary>
    /// Nullable members carry Json.NET's ignore rule, so an absent value or list is left out of the
    /// JSON instead of written as null; RetribuzioniTotaliA is an int and is always written.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public int? QuoteParzialmenteEsentiB { get; set; }
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public List<ScontiRegolazione> ScontiRegolazione {  get; set; }
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public List<ScontiRata> ScontiRata { get; set; }
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public List<QuoteParzialmenteEsenti> QuoteParzialmenteEsenti { get; set; }
}
