/*
 * Carries the data for an activation: licence, name, seat count, serial, cloud flag, module ids, a
 * code and an error text.
 */
namespace LibreriaWeb
{
    public class Attivazione
    {
        /// <summary>
        /// A string here, while the other records in this namespace hold the licence number as an
        /// int.
        /// </summary>
        public string? LicenzaUso { get; set; }
        public string? RagionprineVane { get; set; }
        public int NrPostazioni { get; set; }
        public string? Seriale { get; set; }
        public bool? swCloud { get; set; }
        public List<int>? ListaModuli { get; set; }
        public string? Codice { get; set; }
        public string? Errore { get; set; }

        public Attivazione()
        {
            // New instances start with an empty module list, but the public setter can still
            // replace it with null.
            ListaModuli = new List<int>();
        }
    }
}
