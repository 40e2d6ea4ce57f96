/*
 * Per-year country row holding a cadastral code, an Intra code and an optional expected VAT number
 * length.
 */
using Libreria.Model;

namespace Libreria.Model;

public class nazioniintra
{
    public int Id { get; set; }

    public int Anno { get; set; }

    public string CodiceCatastale { get; set; }

    public string Descrizione { get; set; }

    public string CodiceIntra { get; set; }

    public int? LunghezzaPartitaIva { get; set; }
}
