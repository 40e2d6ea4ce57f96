/*
 * Charge line for an event: IdEvento and IdServizio are required and map to matrimonieventi and
 * articoli, with a quantity, a value and a nullable DataFine.
 */
namespace Libreria.Model;

public partial class matrimoniaddebiti
{
    public int Id { get; set; }

    public int IdEvento { get; set; }

    public int IdServizio { get; set; }

    public DateTime DataInizio { get; set; }

    public DateTime? DataFine { get; set; }

    public decimal Quantita { get; set; }

    public decimal Valore { get; set; }

    public virtual matrimonieventi? matrimonieventi { get; set; }

    public virtual articoli? articoli { get; set; }
}
