namespace Fatturato.Model
{
    /// <summary>
    /// A site of the current company for the filter list.
    /// </summary>
    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
