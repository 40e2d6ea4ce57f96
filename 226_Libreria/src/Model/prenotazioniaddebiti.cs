using Libreria.Model;

namespace Libreria.Model;

/// <summary>
/// Charge rule on a booking detail, spreading a service over DataInizio to DataFine with an
/// optional period.
/// </summary>
public class prenotazioniaddebiti
{
    public prenotazioniaddebiti()
    {
        addebiti = new List<addebiti>();
    }

    public int Id { get; set; }

    public int IdPrenotazioniDettaglio { get; set; }

    public int IdServizio { get; set; }

    public int IdReparto { get; set; }

    public DateTime DataInizio { get; set; }

    /// <summary>
    /// Null DataFine leaves the charge without an end date.
    /// </summary>
    public DateTime? DataFine { get; set; }

    public byte? Periodicita { get; set; }

    public string TipoAddebito { get; set; }

    public decimal Quantita { get; set; }

    /// <summary>
    /// Unlike the package charge, Valore here is required.
    /// </summary>
    public decimal Valore { get; set; }

    public string Addebito { get; set; }

    /// <summary>
    /// Optional customer; null leaves the charge without bridator own customer.
    /// </summary>
    public int? IdClifor { get; set; }

    /// <summary>
    /// Nullable complimentary flag; null is distinct from false.
    /// </summary>
    public bool? swOmaggio { get; set; }

    /// <summary>
    /// Set on a charge whose service's department shares (serviziquote) are taken out of the
    /// stay's revenue in the booking analyses.
    /// </summary>
    public bool? ScorporaQuote { get; set; }

    public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }

    public virtual articoli articoli { get; set; }

    public virtual reparti reparti { get; set; }

    public virtual clifor clifor { get; set; }

    /// <summary>
    /// Generated charges; the list starts empty.
    /// </summary>
    public virtual List<addebiti> addebiti { get; set; }
}
