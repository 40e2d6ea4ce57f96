/*
 * Record owned by one anagrafica through a required IdAnagrafica. It holds Iban, Swift, Bic,
 * Intestatario, an optional swPredefinito flag and ImportoCastelletto. distintaeffetti rows point
 * to it and collect in a list that the constructor starts empty.
 */
using System;

namespace Libreria.Model;

public class conticorrenti
{
    public int Id { get; set; }

    public int IdAnagrafica { get; set; }

    public string Iban { get; set; }

    public Nullable<bool> swPredefinito { get; set; }

    public string Intestatario { get; set; }

    public string Swift { get; set; }

    public string Bic { get; set; }

    public Nullable<decimal> ImportoCastelletto { get; set; }

    public virtual anagrafica anagrafica { get; set; }
    public virtual System.Collections.Generic.List<distintaeffetti> distintaeffetti { get; set; }

    public conticorrenti() {
        this.distintaeffetti = new System.Collections.Generic.List<distintaeffetti>();
    }
}
