/*
 * Decimal Importo for one condomini and one condominiquote in a given Anno and Mese, with an
 * optional Rata. Movement detail lines can point back to it through IdQuotaCondomino and appear in
 * the list that the constructor starts empty.
 */
using System;

namespace Libreria.Model;

public class condominiquotecondomini
{
    public int Id { get; set; }

    public int IdCondomino { get; set; }

    public int Anno { get; set; }

    public int Mese { get; set; }

    public int IdQuota { get; set; }

    public decimal Importo { get; set; }

    public Nullable<int> Rata { get; set; }

    public virtual condomini condomini { get; set; }
    public virtual condominiquote condominiquote { get; set; }
    public virtual System.Collections.Generic.List<condominimovimentidettaglio> condominimovimentidettaglio { get; set; }

    public condominiquotecondomini() {
        this.condominimovimentidettaglio = new System.Collections.Generic.List<condominimovimentidettaglio>();
    }
}
