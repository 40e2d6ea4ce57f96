/*
 * Join row that gives one condominiscale a required decimal Millesimi within one condominitabelle.
 */
namespace Libreria.Model;

public class condominitabellescale
{
    public int Id { get; set; }

    public int IdTabella { get; set; }

    public int IdScala { get; set; }

    public decimal Millesimi { get; set; }

    public virtual condominitabelle condominitabelle { get; set; }
    public virtual condominiscale condominiscale { get; set; }
}
