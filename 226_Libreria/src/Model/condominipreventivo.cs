/*
 * Row located by IdCondominio, Anno, CodiceRiparto and IdTabella, with an optional IdScala and
 * nullable Dare and Avere amounts. It matches condominiconsuntivo field for field, except that it
 * has no swCalcolo flag.
 */
using System;

namespace Libreria.Model;

public class condominipreventivo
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

    public virtual aziende aziende { get; set; }
    public virtual condominitabelle condominitabelle { get; set; }
    public virtual condominiscale condominiscale { get; set; }
}
