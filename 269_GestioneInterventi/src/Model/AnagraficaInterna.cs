/*
 * Flat row that CaricaAnagrafiche fills from a clientiinterno and its anagrafica. Descrizione
 * holds either the business name or the internal description, and the last three fields carry ids
 * and a block flag.
 */
using Libreria;

namespace GestioneInterventi.Model;

public class AnagraficaInterna
{
    public int LicenzaUso { get; set; }
    public string Descrizione { get; set; }
    public bool? swAssistenzaEstesa { get; set; }
    public bool? swCloud { get; set; }
    public bool? swAssistenzaBloccata { get; set; }
    public string NumeroTelefono { get; set; }
    //campi di supporto
    public int IdAnagrafica { get; set; }
    public int? IdClifor { get; set; }
    public bool? swBloccoAmministrazione { get; set; }
}
