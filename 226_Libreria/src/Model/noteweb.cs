/*
 * Free-text note for a month and year, optionally tied to an employment relationship through
 * IdRapportoLavoro.
 */
using Libreria.Model;

namespace Libreria.Model;

public class noteweb
{
    public int Id { get; set; }

    public int? IdRapportoLavoro { get; set; }

    public int Mese { get; set; }

    public int Anno { get; set; }

    public string Nota { get; set; }

    public virtual rapportilavoro rapportilavoro { get; set; }
}
