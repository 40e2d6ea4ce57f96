/*
 * Record per IdAzienda with a string Codice, a Descrizione and an optional NumeroImmobili count.
 * condomini, condominitabellescale, condominipreventivo, condominiconsuntivo and
 * condominimovimentidettaglio all reference it through IdScala, and each of these sets is exposed
 * as a list.
 */
using System;

namespace Libreria.Model;

public class condominiscale
{
    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public string Codice { get; set; }

    public string Descrizione { get; set; }

    public Nullable<int> NumeroImmobili { get; set; }

    public virtual aziende aziende { get; set; }
    public virtual System.Collections.Generic.List<condominitabellescale> condominitabellescale { get; set; }
    public virtual System.Collections.Generic.List<condomini> condomini { get; set; }
    public virtual System.Collections.Generic.List<condominipreventivo> condominipreventivo { get; set; }
    public virtual System.Collections.Generic.List<condominimovimentidettaglio> condominimovimentidettaglio { get; set; }
    public virtual System.Collections.Generic.List<condominiconsuntivo> condominiconsuntivo { get; set; }

    /// <summary>
    /// All five lists start empty, so iterating or summing them on a fresh object yields zero rows
    /// instead of a null reference.
    /// </summary>
    public condominiscale() {
        this.condominitabellescale = new System.Collections.Generic.List<condominitabellescale>();
        this.condomini = new System.Collections.Generic.List<condomini>();
        this.condominipreventivo = new System.Collections.Generic.List<condominipreventivo>();
        this.condominimovimentidettaglio = new System.Collections.Generic.List<condominimovimentidettaglio>();
        this.condominiconsuntivo = new System.Collections.Generic.List<condominiconsuntivo>();
    }
}
