namespace SchedeContabili.Model
{
    /// <summary>
    /// A notes (nota integrativa) taxonomy item that an account card can be linked to.
    /// </summary>
    public class Tassonomiani
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
