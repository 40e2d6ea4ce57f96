/*
 * Row for one aziendeattivita, Sezionale and DataCorrispettivi, with a TipoRigo, a required
 * schedecontabili link, a codiciiva code and a required decimal Importo.
 */
using System;

namespace Libreria.Model;

public class corrispettiviconti
{
    public int Id { get; set; }

    public int IdAttivita { get; set; }

    public int Sezionale { get; set; }

    public System.DateTime DataCorrispettivi { get; set; }

    public string TipoRigo { get; set; }

    public int IdSchedaContabile { get; set; }

    public string CodiceIva { get; set; }

    /// <summary>
    /// IdCentroCosto, IdAppaltoCommessa and IdCantiere are all nullable, so a row can carry any
    /// subset of these three links or none of them.
    /// </summary>
    public Nullable<int> IdCentroCosto { get; set; }

    public Nullable<int> IdAppaltoCommessa { get; set; }

    public Nullable<int> IdCantiere { get; set; }

    public decimal Importo { get; set; }

    public virtual aziendeattivita aziendeattivita { get; set; }
    public virtual schedecontabili schedecontabili { get; set; }
    public virtual codiciiva codiciiva { get; set; }
    public virtual centricosto centricosto { get; set; }
    public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
    public virtual aziendecantieri aziendecantieri { get; set; }
}
