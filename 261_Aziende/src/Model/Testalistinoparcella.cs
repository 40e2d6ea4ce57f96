namespace Aziende.Model
    {
    /// <summary>
    /// A billing price list (testalistinoparcella) as the billing screen offers it.
    /// </summary>
    public class Testalistinoparcella
        {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        }
    }
