namespace Province.Model
{
    /// <summary>
    /// Classe che rappresenta una regione.
    /// </summary>
    public class Regioni
    {
        /// <summary>
        /// Id 0 is kept for the empty entry that means "all regions".
        /// </summary>
        public short Id { get; set; }
        public string Descrizione { get; set; }
    }
}
