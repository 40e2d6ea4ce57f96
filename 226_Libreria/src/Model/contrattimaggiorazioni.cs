/*
 * Join row that gives one contratti a required decimal Valore for one tipimaggiorazione.
 */
namespace Libreria.Model;

public class contrattimaggiorazioni
{
    public int Id { get; set; }

    public int IdContratto { get; set; }

    public int IdTipiMaggiorazione { get; set; }

    public decimal Valore { get; set; }

    public virtual contratti contratti { get; set; }
    public virtual tipimaggiorazione tipimaggiorazione { get; set; }
}
