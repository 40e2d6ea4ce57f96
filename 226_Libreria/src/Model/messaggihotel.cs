/*
 * Text message attached to one prenotazionicomponenti row through the required
 * IdPrenotazioniComponenti key.
 */
namespace Libreria.Model;

public partial class messaggihotel
{
    public int Id { get; set; }

    public int IdPrenotazioniComponenti { get; set; }

    public string Messaggio { get; set; }

    public virtual prenotazionicomponenti? prenotazionicomponenti { get; set; }
}
