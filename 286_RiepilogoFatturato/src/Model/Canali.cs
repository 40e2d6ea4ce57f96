namespace RiepilogoFatturato.Model
{
    /// <summary>
    /// A row of canali: a channel (Tipo "C") or a market (Tipo "M").
    /// </summary>
    public class Canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    }
}
