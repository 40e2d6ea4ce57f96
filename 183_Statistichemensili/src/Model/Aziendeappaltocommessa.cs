namespace Statistichemensili.Model
{
    /// <summary>
    /// A contract row for the contract filter; Cantiere is the one site ctrCantiere accepts for it.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }
}
