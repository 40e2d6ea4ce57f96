/*
 * Record per IdAzienda with a Codice, a Descrizione and a required TotaleMillesimi, optionally
 * tied to one condominiquote by IdQuotaRiparto. Per-condomino millesimi, per-scala shares, and
 * preventivo, consuntivo and movement-detail rows all reference it by IdTabella. Those rows are
 * reachable as lists that the constructor creates empty.
 */
using System;

namespace Libreria.Model;

public class condominitabelle
{
    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public string Codice { get; set; }

    public string Descrizione { get; set; }

    /// <summary>
    /// This is a non-nullable decimal, so a new object holds 0 until it is set, unlike the nullable
    /// Millesimi in condominimillesimi.
    /// </summary>
    public decimal TotaleMillesimi { get; set; }

    public Nullable<int> IdQuotaRiparto { get; set; }

    public virtual aziende aziende { get; set; }
    public virtual condominiquote condominiquote { get; set; }
    public virtual System.Collections.Generic.List<condominitabellescale> condominitabellescale { get; set; }
    public virtual System.Collections.Generic.List<condominimillesimi> condominimillesimi { get; set; }
    public virtual System.Collections.Generic.List<condominipreventivo> condominipreventivo { get; set; }
    public virtual System.Collections.Generic.List<condominimovimentidettaglio> condominimovimentidettaglio { get; set; }
    public virtual System.Collections.Generic.List<condominiconsuntivo> condominiconsuntivo { get; set; }

    public condominitabelle() {
        this.condominitabellescale = new System.Collections.Generic.List<condominitabellescale>();
        this.condominimillesimi = new System.Collections.Generic.List<condominimillesimi>();
        this.condominipreventivo = new System.Collections.Generic.List<condominipreventivo>();
        this.condominimovimentidettaglio = new System.Collections.Generic.List<condominimovimentidettaglio>();
        this.condominiconsuntivo = new System.Collections.Generic.List<condominiconsuntivo>();
    }
}
