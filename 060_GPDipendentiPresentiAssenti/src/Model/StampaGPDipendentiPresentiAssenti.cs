/*
 * One report row per selected employee: registration number, cost centre, name and first clock-in
 * time.
 */
namespace GPDipendentiPresentiAssenti.Model
{
    public class StampaGPDipendentiPresentiAssenti
    {
        public int Matricola { get; set; }
        public int? IdCentroCosto { get; set; }
        public string DescrizioneCentroCosto { get; set; }
        public string RagionprineVaneDipendente { get; set; }
        public string OraIngresso { get; set; }
    }
}
