namespace InterrogazioneListini.Model
{
    /// <summary>
    /// An article row of the search list: LibreriaMagazzino's article row, one for each barcode.
    /// </summary>
    public class ListaArticoli : LibreriaMagazzino.Model.ListaArticoli
    {
    }
}
