/*
 * Chart-of-accounts node with a level type, an integer code, a nature, a customer/supplier marker,
 * an optional accounting sheet and a cost-centre flag. IdParent is a plain nullable key with no
 * navigation here, so a parent node must be looked up by id. settoriattivita and
 * settoriattivitaconti each reference a node by more than one key, so each role has its own
 * collection.
 */
using Libreria.Model;

namespace Libreria.Model;

public class pianoconti
{
    /// <summary>
    /// All eight collections start empty, so code can add to any of them on a new node without null
    /// checks.
    /// </summary>
    public pianoconti()
    {
        aziende = new List<aziende>();
        settoriattivita_ContoCliente = new List<settoriattivita>();
        settoriattivita_ContoFornitore = new List<settoriattivita>();
        settoriattivita_ContoSocio = new List<settoriattivita>();
        modellicontabiliconti = new List<modellicontabiliconti>();
        settoriattivitaconti_IdStruttura = new List<settoriattivitaconti>();
        settoriattivitaconti_Conto = new List<settoriattivitaconti>();
        budgetcontabconti = new List<budgetcontabconti>();
    }

    public int Id { get; set; }

    public int? IdParent { get; set; }

    public string TipoLivello { get; set; }

    public int Codice { get; set; }

    public string Descrizione { get; set; }

    public string Tipo { get; set; }

    public string Natura { get; set; }

    public string ClienteFornitore { get; set; }

    public bool? swCentroCosto { get; set; }

    public int? IdSchedeContabili { get; set; }

    public bool? Precaricato { get; set; }

    public virtual schedecontabili schedecontabili { get; set; }

    public virtual List<aziende> aziende { get; set; }

    public virtual List<settoriattivita> settoriattivita_ContoCliente { get; set; }

    public virtual List<settoriattivita> settoriattivita_ContoFornitore { get; set; }

    public virtual List<settoriattivita> settoriattivita_ContoSocio { get; set; }

    public virtual List<modellicontabiliconti> modellicontabiliconti { get; set; }

    public virtual List<settoriattivitaconti> settoriattivitaconti_IdStruttura { get; set; }

    public virtual List<settoriattivitaconti> settoriattivitaconti_Conto { get; set; }

    public virtual List<budgetcontabconti> budgetcontabconti { get; set; }
}
