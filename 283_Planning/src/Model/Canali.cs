namespace Planning.Model
{
    /// <summary>
    /// A sales channel with bridator type and short code.
    /// </summary>
    public class Canali
    {
        public int Id { get; set; }
        public string? Descrizione { get; set; }
        public string? Tipo { get; set; }
        public string? Sigla { get; set; }
    }
}
