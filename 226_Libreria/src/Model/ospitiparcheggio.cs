/*
 * Links a resource to a booking component through IdRisorsa and IdComponente, with a navigation to
 * each side.
 */
using Libreria.Model;

namespace Libreria.Model;

public class ospitiparcheggio
{
    public int Id { get; set; }

    public int IdRisorsa { get; set; }

    public int IdComponente { get; set; }

    public virtual risorse risorse { get; set; }

    public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
}
