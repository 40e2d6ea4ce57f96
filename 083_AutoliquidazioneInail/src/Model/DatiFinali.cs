/*
 * Holds one per-sheet total, QuadraturaPerFoglio, which is 0 until set.
 */
namespace AutoliquidazioneInail.Model;

public class DatiFinali
{
    public int QuadraturaPerFoglio { get; set; }
}
