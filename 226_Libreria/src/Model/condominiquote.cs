/*
 * Entry per IdAzienda with a short Codice, a Descrizione and a TipoRata. It is referenced from
 * condominitabelle and condominiquotecondomini, and the constructor starts the two lists that
 * gather those rows empty.
 */
namespace Libreria.Model;

public class condominiquote
{
    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public short Codice { get; set; }

    public string Descrizione { get; set; }

    public string TipoRata { get; set; }

    public virtual aziende aziende { get; set; }
    public virtual System.Collections.Generic.List<condominitabelle> condominitabelle { get; set; }
    public virtual System.Collections.Generic.List<condominiquotecondomini> condominiquotecondomini { get; set; }

    public condominiquote() {
        this.condominitabelle = new System.Collections.Generic.List<condominitabelle>();
        this.condominiquotecondomini = new System.Collections.Generic.List<condominiquotecondomini>();
    }
}
