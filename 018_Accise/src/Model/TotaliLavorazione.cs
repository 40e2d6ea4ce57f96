/*
 * A plain container of three decimal totals, with no change notification or validation.
 */
namespace Accise.Model;
public class TotaliLavorazione
{
    public decimal TotaleAnidri { get; set; }
    public decimal TotaleIdrati { get; set; }
    public decimal TotaleLavorazione { get; set; }
}
