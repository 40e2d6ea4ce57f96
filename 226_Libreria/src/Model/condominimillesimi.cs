/*
 * Join row that gives one condomini its nullable Millesimi in one condominitabelle, linked by
 * IdCondomino and IdTabella.
 */
using System;

namespace Libreria.Model;

public class condominimillesimi
{
    public int Id { get; set; }

    public int IdCondomino { get; set; }

    public int IdTabella { get; set; }

    public Nullable<decimal> Millesimi { get; set; }

    public virtual condomini condomini { get; set; }
    public virtual condominitabelle condominitabelle { get; set; }
}
