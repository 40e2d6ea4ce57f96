namespace InterrogazioneListini.Model
{
    /// <summary>
    /// A sales price list of the current company, as the search and print choose it.
    /// </summary>
    public class Listinovendita : LibreriaMagazzino.Model.Listinovendita
    {
    }
}
