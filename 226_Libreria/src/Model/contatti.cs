/*
 * Dated entry with a Descrizione, linked to one trattative and one tecnici. Both ids are required
 * ints.
 */
using System;

namespace Libreria.Model;

public class contatti
{
    public int Id { get; set; }

    public int IdTrattative { get; set; }

    public int IdTecnici { get; set; }

    public System.DateTime Data { get; set; }

    public string Descrizione { get; set; }

    public virtual trattative trattative { get; set; }
    public virtual tecnici tecnici { get; set; }
}
