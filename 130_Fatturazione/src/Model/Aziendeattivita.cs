namespace Fatturazione.Model
{
    /// <summary>
    /// An activity of the current company, for the activity list of the billing screen.
    /// </summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
