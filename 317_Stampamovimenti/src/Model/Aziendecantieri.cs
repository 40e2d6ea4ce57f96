namespace Stampamovimenti.Model
{
    /// <summary>
    /// A site row for the site filter list.
    /// </summary>
    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
