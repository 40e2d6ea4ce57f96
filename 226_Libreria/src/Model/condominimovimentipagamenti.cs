/*
 * Payment row with a required decimal Importo, tied to a condominimovimenti and a tipiincassi
 * through nullable ids.
 */
using System;

namespace Libreria.Model;

public class condominimovimentipagamenti
{
    public int Id { get; set; }

    public Nullable<int> IdMovimento { get; set; }

    public Nullable<int> IdTipoIncasso { get; set; }

    public decimal Importo { get; set; }

    public virtual condominimovimenti condominimovimenti { get; set; }
    public virtual tipiincassi tipiincassi { get; set; }
}
