namespace Statistichemensili.Model
{
    /// <summary>
    /// A site row of the current company for the site filter.
    /// </summary>
    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
