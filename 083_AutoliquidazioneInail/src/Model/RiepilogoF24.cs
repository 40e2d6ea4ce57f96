/*
 * Row of a code with a non-nullable amount and advance, both 0 until set.
 */
namespace AutoliquidazioneInail.Model;

public class RiepilogoF24
{
    public string Codice { get; set; }
    public decimal Importo { get; set; }
    public decimal Acconto { get; set; }
}
