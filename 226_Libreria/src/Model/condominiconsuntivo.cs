/*
 * Row located by IdCondominio, Anno, CodiceRiparto and IdTabella, with an optional IdScala,
 * nullable Dare and Avere amounts, and an aziende reference. It has the same shape as
 * condominipreventivo, plus the nullable swCalcolo flag.
 */
using System;

namespace Libreria.Model;

public class condominiconsuntivo
{
    public int Id { get; set; }

    public short IdCondominio { get; set; }

    public int Anno { get; set; }

    public string CodiceRiparto { get; set; }

    public int IdTabella { get; set; }

    public Nullable<int> IdScala { get; set; }

    public string Descrizione { get; set; }

    public Nullable<decimal> Dare { get; set; }

    public Nullable<decimal> Avere { get; set; }

    public Nullable<bool> swCalcolo { get; set; }

    public virtual aziende aziende { get; set; }
    public virtual condominitabelle condominitabelle { get; set; }
    public virtual condominiscale condominiscale { get; set; }
}
