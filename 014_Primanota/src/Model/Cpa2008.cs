namespace Primanota.Model
{
    /// <summary>
    /// Lookup row pairing an integer Codice with bridator description.
    /// </summary>
    public class Cpa2008
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
