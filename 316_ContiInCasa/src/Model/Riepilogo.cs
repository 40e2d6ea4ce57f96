namespace ContiInCasa.Model
{
    /// <summary>
    /// A per-guest charge total. It does not derive from ZENRELORModel and has plain
    /// auto-properties, so no change notification is raised.
    /// </summary>
    public class Riepilogo
    {
        public int IdAnagrafica { get; set; }
        public string Nominativo { get; set; }
        public string Carta { get; set; }
        public decimal Addebiti { get; set; }
    }
}
