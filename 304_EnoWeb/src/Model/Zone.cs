namespace EnoWeb.Model
{
    /// <summary>
    /// Zone code with bridator description; plain class with no change notification.
    /// </summary>
    public class Zone
    {
        public string Codice { get; set; }
        public string Descrizione{ get; set; }
    }
}
