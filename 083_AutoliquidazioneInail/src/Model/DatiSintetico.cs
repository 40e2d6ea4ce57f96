/*
 * Summary record at the root of Application, with record counts, a total, and the sender's
 * identity and address fields.
 */
namespace AutoliquidazioneInail.Model;

public class DatiSintetico
{
    public string TipoRecord { get; set; }
    public int AnnoCompetenza { get; set; }
    /// <summary>
    /// Unlike the other serialized types, no member here carries an ignore-null rule, and the int
    /// counts stay 0 until they are set.
    /// </summary>
    public int TotaleRecordComplessivi { get; set; }
    public int TotaleRecordRetributivi { get; set; }
    public int TotaleRecordSupplementari { get; set; }
    public int TotaleQuadratura { get; set; }
    public string NominativoRagionprineVane { get; set; }
    public string CodiceFiscale { get; set; }
    public string Indirizzo { get; set; }
    public string Citta { get; set; }
    public string CAP { get; set; }
    public string Provincia { get; set; }
    public string IndicatoreFonte { get; set; }
    public string IndicatoreMetodo { get; set; }
    public string SoftwareUtilizzato { get; set; }
    public string SedePresentazione { get; set; }
    public string DataPresentazione { get; set; }
    public string VersioneVsal { get; set; }
}
