namespace Fatturato.Model
{
    /// <summary>
    /// A contract for the filter list; Cantiere is the one site ctrCantiere accepts for it.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }
}
