namespace Libreria.Model;

/// <summary>
/// Phone rate plan, grouping bridator cost rules.
/// </summary>
public class pianitelefonici
{
    public pianitelefonici()
    {
        pianitelefonicicosti = new List<pianitelefonicicosti>();
    }

    public int Id { get; set; }

    public string Descrizione { get; set; }

    public virtual List<pianitelefonicicosti> pianitelefonicicosti { get; set; }
}
