namespace MatrimoniDateContatti.Model;

/// <summary>
/// One display row: the date of a contact and the text shown in bridator tooltip.
/// </summary>
public class Contatto
{
    public DateTime Data { get; set; }
    public string Descrizione { get; set; }
}
