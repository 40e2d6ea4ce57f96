/*
 * Named package owned by a company, holding its charge lines in pacchettiaddebiti.
 */
using Libreria.Model;

namespace Libreria.Model;

public class pacchetti
{
    /// <summary>
    /// The charge list starts empty, so charges can be added to a new package at once.
    /// </summary>
    public pacchetti()
    {
        pacchettiaddebiti = new List<pacchettiaddebiti>();
    }

    public int Id { get; set; }

    public short IdAziende { get; set; }

    public string Descrizione { get; set; }

    public virtual aziende aziende { get; set; }

    public virtual List<pacchettiaddebiti> pacchettiaddebiti { get; set; }
}
