namespace Situazioneordini.Model
{
    /// <summary>
    /// A site row for the filter list of the current company.
    /// </summary>
    public class Aziendecantieri
    {
        public int Id { get; set; }

        public string Descrizione { get; set; }
    }
}
