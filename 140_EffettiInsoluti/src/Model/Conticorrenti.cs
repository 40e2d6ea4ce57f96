namespace EffettiInsoluti.Model
{
    /// <summary>
    /// Bank current account (IBAN) of the company's registry entry.
    /// </summary>
    public class Conticorrenti
    {
        public int Id { get; set; }
        public string Iban { get; set; }
    }
}
