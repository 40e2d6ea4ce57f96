namespace EstrazioneEffetti.Model
{
    /// <summary>
    /// Bank account of the company where the slips are presented, with its credit line
    /// (castelletto), the part of it in use and what is left.
    /// </summary>
    public class Conticorrenti
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string Iban { get; set; }
        public string Banca { get; set; }
        public decimal? ImportoCastelletto { get; set; }
        public decimal? UtilizzoCastelletto { get; set; }
        public decimal ResiduoCastelletto { get; set; }
    }
}
