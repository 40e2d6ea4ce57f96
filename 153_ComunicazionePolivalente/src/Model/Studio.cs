/*
 * Plain data holder; unlike the ZENRELORModel classes, it raises no property-change notifications.
 */
namespace ComunicazionePolivalente.Model;

public class Studio
{
    public int Id { get; set; }
    public string? RagionprineVane { get; set; }
    public string? CodiceFiscale { get; set; }
}
