/*
 * Company record holding identifiers, legal address parts and a list of Conticorrenti accounts,
 * built on ZENRELORModel with plain auto-properties that call no change notification.
 */
namespace ListaNetti.Model;
using System.Collections.Generic;
using Libreria;

public class Aziende:ZENRELORModel
{
    public int Id { get; set; }
    public int Codice { get; set; }
    public string CodiceFiscale { get; set; }
    public string PartitaIva { get; set; }    
    public string RagionprineVane { get; set; }
    public string Indirizzo { get; set; }
    public string Localita { get; set; }
    public int? TipologiaIndirizzoLegale { get; set; }
    public string NumeroCivicoLegale { get; set; }    
    /// <summary>
    /// Not initialized here, so it stays null until a caller assigns a list.
    /// </summary>
    public List<Conticorrenti> LIban { get; set; }
    public string CodiceSia { get; set; }
    public string CodiceCuc { get; set; }    
}
