/*
 * Scheduled activity of a booking at a given date and time, with a description. It can optionally
 * be tied to one booked resource and one booking component, and prenotazioni lists these in its
 * prenotazioniattivita collection.
 */
using Libreria.Model;

namespace Libreria.Model;

public class prenotazioniattivita
{
    public int Id { get; set; }

    public int IdPrenotazione { get; set; }

    public int? IdPrenotazioniRisorse { get; set; }

    public int? IdPrenotazioniComponenti { get; set; }

    public DateTime Data { get; set; }

    public TimeSpan Ora { get; set; }

    public string Descrizione { get; set; }

    public virtual prenotazioni prenotazioni { get; set; }

    public virtual prenotazionirisorse prenotazionirisorse { get; set; }

    public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
}
