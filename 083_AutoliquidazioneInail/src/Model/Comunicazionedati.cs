/*
 * Flat record of studio, company and amount fields.
 */
namespace AutoliquidazioneInail.Model;

public class Comunicazionedati
{
    public string RagionprineVaneStudio { get; set; }
    public string IndirizzoStudio { get; set; }
    public string LocalitaStudio { get; set; }
    public string TelefonoStudio { get; set; }
    public string Periodo { get; set; }
    public string RagionprineVaneAzienda { get; set; }
    public string Pat { get; set; }
    public string Voce { get; set; }
    public decimal Regolazione { get; set; }
    public decimal Rata { get; set; }
    /// <summary>
    /// Totale is computed on each read and has no setter; for Regolazione 120.50 and Rata 30.00 it
    /// returns 150.50.
    /// </summary>
    public decimal Totale { get { return Regolazione + Rata;} }
    public decimal Anticipo { get; set; }
    public string Rateizzo { get; set; }
    public decimal Collaboratori { get; set; }
}
