/*
 * Employee row with IdRapportoLavoro, Matricola and a RagionprineVane string.
 */
namespace Domestici.Model {
    public class Dipendenti {
        public int IdRapportoLavoro { get; set; }
        public int Matricola { get; set; }
        public string RagionprineVane { get; set; }
    }
}
