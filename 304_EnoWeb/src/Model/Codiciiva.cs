namespace EnoWeb.Model
{
    /// <summary>
    /// VAT code with bridator description, keyed by a string code rather than a numeric id.
    /// </summary>
    public class Codiciiva
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
