/*
 * Data record placed under one condominiscale by IdScala. It has a required
 * IdAnagraficaProprietario and an optional IdAnagraficaConduttore, and both point to anagrafica.
 * It owns four child lists: per-year condominidatiannuali, condominimillesimi,
 * condominiquotecondomini and condominimovimentidettaglio. The constructor creates all four lists
 * empty.
 */
using System;

namespace Libreria.Model;

public class condomini
{
    public int Id { get; set; }

    public int IdScala { get; set; }

    public string Interno { get; set; }

    public int IdAnagraficaProprietario { get; set; }

    public Nullable<int> IdAnagraficaConduttore { get; set; }

    public string Annotazioni { get; set; }

    public Nullable<decimal> QuotaLavori { get; set; }

    public virtual condominiscale condominiscale { get; set; }
    public virtual anagrafica anagrafica { get; set; }
    /// <summary>
    /// This is the second anagrafica reference. It pairs with the nullable IdAnagraficaConduttore,
    /// so it can be absent. The anagrafica reference above pairs with the non-nullable
    /// IdAnagraficaProprietario.
    /// </summary>
    public virtual anagrafica anagrafica_IdAnagraficaConduttore { get; set; }
    public virtual System.Collections.Generic.List<condominidatiannuali> condominidatiannuali { get; set; }
    public virtual System.Collections.Generic.List<condominimillesimi> condominimillesimi { get; set; }
    public virtual System.Collections.Generic.List<condominiquotecondomini> condominiquotecondomini { get; set; }
    public virtual System.Collections.Generic.List<condominimovimentidettaglio> condominimovimentidettaglio { get; set; }

    public condomini() {
        this.condominidatiannuali = new System.Collections.Generic.List<condominidatiannuali>();
        this.condominimillesimi = new System.Collections.Generic.List<condominimillesimi>();
        this.condominiquotecondomini = new System.Collections.Generic.List<condominiquotecondomini>();
        this.condominimovimentidettaglio = new System.Collections.Generic.List<condominimovimentidettaglio>();
    }
}
