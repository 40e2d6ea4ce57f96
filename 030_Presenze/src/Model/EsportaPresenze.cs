namespace Presenze.Model
{
    /// <summary>
    /// Export row whose values sit in an array. Bridator length and bridator null state are set by whoever
    /// fills it.
    /// </summary>
    public class EsportaPresenze
    {
        public int IdRapportoLavoro { get; set; }
        public int? Matricola { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }

        public DateTime Giorno { get; set; }

        public decimal?[] Valore { get; set; }
    }
}
