namespace Fatturato.Model
{
    /// <summary>
    /// A cost centre for the filter list.
    /// </summary>
    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
