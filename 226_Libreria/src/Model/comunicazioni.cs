/*
 * Data record with an int Id, an optional IdTecnici and its tecnici reference, string fields such
 * as Destinatari, Oggetto and Corpo, and a required DataComunicazione.
 */
using System;

namespace Libreria.Model;

public class comunicazioni
{
    public int Id { get; set; }

    public Nullable<int> IdTecnici { get; set; }

    public string Destinatari { get; set; }

    public string Oggetto { get; set; }

    public string Corpo { get; set; }

    public string Allegati { get; set; }

    public string Stato { get; set; }

    public System.DateTime DataComunicazione { get; set; }

    public Nullable<int> IdTipoTecnico { get; set; }

    public Nullable<bool> swLetto { get; set; }

    public string TipoComunicazione { get; set; }

    public Nullable<bool> swConfermaUnica { get; set; }

    public string Fonte { get; set; }

    public virtual tecnici tecnici { get; set; }
    public virtual System.Collections.Generic.List<comunicazioniletture> comunicazioniletture { get; set; }

    /// <summary>
    /// comunicazioniletture starts as an empty list, so a new record has zero child rows instead of
    /// null.
    /// </summary>
    public comunicazioni() {
        this.comunicazioniletture = new System.Collections.Generic.List<comunicazioniletture>();
    }
}
