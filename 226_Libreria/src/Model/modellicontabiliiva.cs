/*
 * Links an accounting model to a VAT code given as the string CodiceIva, with codiciiva as its
 * navigation.
 */
namespace Libreria.Model;

public partial class modellicontabiliiva
{
    public int Id { get; set; }

    public int IdModellicontabili { get; set; }

    public string CodiceIva { get; set; }

    public virtual modellicontabili? modellicontabili { get; set; }

    public virtual codiciiva? codiciiva { get; set; }
}
