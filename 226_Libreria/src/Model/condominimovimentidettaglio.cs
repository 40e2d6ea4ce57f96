/*
 * Line of one condominimovimenti, required through IdMovimento, that carries a decimal Importo.
 * Every other link, to a tabella, a scala, a condomino or a quota row, is a nullable id, so a line
 * can target any mix of them or none.
 */
using System;

namespace Libreria.Model;

public class condominimovimentidettaglio
{
    public int Id { get; set; }

    public int IdMovimento { get; set; }

    public Nullable<int> IdTabella { get; set; }

    public Nullable<int> IdScala { get; set; }

    public Nullable<int> IdCondomino { get; set; }

    public Nullable<int> IdQuotaCondomino { get; set; }

    public decimal Importo { get; set; }

    public virtual condominimovimenti condominimovimenti { get; set; }
    public virtual condominitabelle condominitabelle { get; set; }
    public virtual condominiscale condominiscale { get; set; }
    public virtual condomini condomini { get; set; }
    public virtual condominiquotecondomini condominiquotecondomini { get; set; }
}
