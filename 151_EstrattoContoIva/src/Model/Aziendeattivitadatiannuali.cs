namespace EstrattoContoIva.Model;

/// <summary>
/// The data of one fiscal year (Anno) of an activity.
/// </summary>
public class Aziendeattivitadatiannuali
{
    public int Id { get; set; }
    public int IdAttivita { get; set; }
    public int Anno { get; set; }
}
