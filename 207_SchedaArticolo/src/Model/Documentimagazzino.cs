namespace SchedaArticolo.Model
{
    /// <summary>
    /// A warehouse document type, as LibreriaMagazzino holds it; the card reads its code,
    /// description and how it moves the stock (EsistenzaQuantita).
    /// </summary>
    public class Documentimagazzino : LibreriaMagazzino.Model.Documentimagazzino
    {
    }
}
