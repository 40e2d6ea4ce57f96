/*
 * Header for one movement, with a Tipo, a Data, a Descrizione, a required decimal Importo and an
 * optional IdClifor counterpart. Anno and CodiceRiparto place it in a year. Four child lists hang
 * from it: partite, partiteincassi, condominimovimentidettaglio and condominimovimentipagamenti.
 * The constructor creates all four lists empty.
 */
using System;

namespace Libreria.Model;

public class condominimovimenti
{
    public int Id { get; set; }

    /// <summary>
    /// This is nullable here, while condominiconsuntivo and condominipreventivo declare
    /// IdCondominio as a non-null short, so a movement can exist without one.
    /// </summary>
    public Nullable<short> IdCondominio { get; set; }

    public int Anno { get; set; }

    public string CodiceRiparto { get; set; }

    public string Tipo { get; set; }

    public System.DateTime Data { get; set; }

    public string Descrizione { get; set; }

    public string Riferimento { get; set; }

    public Nullable<int> IdClifor { get; set; }

    public decimal Importo { get; set; }

    public virtual aziende aziende { get; set; }
    public virtual clifor clifor { get; set; }
    public virtual System.Collections.Generic.List<partite> partite { get; set; }
    public virtual System.Collections.Generic.List<partiteincassi> partiteincassi { get; set; }
    public virtual System.Collections.Generic.List<condominimovimentidettaglio> condominimovimentidettaglio { get; set; }
    public virtual System.Collections.Generic.List<condominimovimentipagamenti> condominimovimentipagamenti { get; set; }

    public condominimovimenti() {
        this.partite = new System.Collections.Generic.List<partite>();
        this.partiteincassi = new System.Collections.Generic.List<partiteincassi>();
        this.condominimovimentidettaglio = new System.Collections.Generic.List<condominimovimentidettaglio>();
        this.condominimovimentipagamenti = new System.Collections.Generic.List<condominimovimentipagamenti>();
    }
}
