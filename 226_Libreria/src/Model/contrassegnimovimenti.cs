/*
 * Dated movement on one contrassegni, with TipoRichiesta, TipoMovimento, Causale, Note and its own
 * LottoPartenza and LottoFinale ints. The class stores these values without comparing them.
 */
using System;

namespace Libreria.Model;

public class contrassegnimovimenti
{
    public int Id { get; set; }

    public int IdContrassegno { get; set; }

    public string TipoRichiesta { get; set; }

    public string TipoMovimento { get; set; }

    public string Causale { get; set; }

    public System.DateTime DataMovimento { get; set; }

    public int LottoPartenza { get; set; }

    public int LottoFinale { get; set; }

    public string Note { get; set; }

    public virtual contrassegni contrassegni { get; set; }
}
