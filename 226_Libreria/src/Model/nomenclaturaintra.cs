/*
 * Per-year Intra nomenclature code with its description and supplementary unit, all held as plain
 * strings.
 */
using Libreria.Model;

namespace Libreria.Model;

public class nomenclaturaintra
{
    public int Id { get; set; }

    public int Anno { get; set; }

    public string CodiceNomenclatura { get; set; }

    public string Descrizione { get; set; }

    public string UnitaSupplementare { get; set; }
}
