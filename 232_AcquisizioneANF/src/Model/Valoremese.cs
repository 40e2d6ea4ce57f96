/*
 * One applicant's allowance over the months Dalmese to Almese, both yyyymm and both included.
 */
using System.Xml.Serialization;

namespace AcquisizioneANF.Model
{
    public class Valoremese
    {
        public int Dalmese { get; set; }
        public int Almese { get; set; }
        public decimal Importo { get; set; }
        public decimal ImportoDL79 { get; set; }
        public string? CodiceFiscale { get; set; }
        public Valoremese() { }
    }
}
