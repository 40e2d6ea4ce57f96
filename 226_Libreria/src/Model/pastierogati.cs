/*
 * Meal counts served on one date at an accommodation facility for one meal type, split into
 * optional breakfast, lunch and dinner figures.
 */
using Libreria.Model;

namespace Libreria.Model;

public class pastierogati
{
    public int Id { get; set; }

    public int IdStrutturaRicettiva { get; set; }

    public DateTime DataErogazione { get; set; }

    public int IdTipologiaPasti { get; set; }

    public int? PastiColazione { get; set; }

    public int? PastiPranzo { get; set; }

    public int? PastiCena { get; set; }

    public virtual strutturericettive strutturericettive { get; set; }

    public virtual tipologiapasti tipologiapasti { get; set; }
}
