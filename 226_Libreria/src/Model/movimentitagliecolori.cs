/*
 * Splits a stock movement article line's quantity by size and colour. IdTaglia and IdColore both
 * point into the same tagliecoloritb table through two separate navigations.
 */
using Libreria.Model;

namespace Libreria.Model;

public class movimentitagliecolori
{
    public int Id { get; set; }

    public int IdMovimentiMagazzinoArticoli { get; set; }

    public int IdTaglia { get; set; }

    public int IdColore { get; set; }

    public int Quantita { get; set; }

    public virtual movimentimagazzinoarticoli movimentimagazzinoarticoli { get; set; }

    public virtual tagliecoloritb tagliecoloritb_IdTaglia { get; set; }

    public virtual tagliecoloritb tagliecoloritb_IdColore { get; set; }
}
