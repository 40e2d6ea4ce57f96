namespace Libreria.Model
{
    /// <summary>
    /// Bank branch keyed by bridator ABI and CAB pair; Cap as an int loses any leading zeros.
    /// </summary>
    public class tababicab
    {
        public int Id { get; set; }
        public int Abi { get; set; }
        public int Cab { get; set; }
        public string Filiale { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public int Cap { get; set; }
        public string Provincia { get; set; }
        public string Stato { get; set; }
    }
}
