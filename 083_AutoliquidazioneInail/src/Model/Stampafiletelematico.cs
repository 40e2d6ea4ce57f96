/*
 * Row listing one company's Pat and Voce with its total, exempt and subject pay; CodiceAzienda is
 * an int, while CodiceDittaInail is kept as a string.
 */
namespace AutoliquidazioneInail.Model;

public class Stampafiletelematico
{
    public int CodiceAzienda { get; set; }
    public string RagionprineVaneAzienda { get; set; }
    public string CodiceDittaInail { get; set; }
    public string Pat { get; set; }
    public string Voce { get; set; }
    public string Tipo { get; set; }
    public int? RetribuzioniComplessive { get; set; }
    public int? RetribuzioniEsenti { get; set; }
    public int? RetribuzioniSoggette { get; set; }
}
