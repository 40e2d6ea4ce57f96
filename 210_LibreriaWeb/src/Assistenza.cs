/*
 * Plain record for one support request, keyed by an int licence number, with contact, description,
 * optional module id, priority, status, several nullable flags and operator details.
 */
namespace LibreriaWeb
{
    public class Assistenza
    {
        public int Id { get; set; }
        public int LicenzaUso { get; set; }
        public DateTime DataRichiesta { get; set; }
        public string? NomeContatto { get; set; }
        public string? Descrizione { get; set; }
        public int? IdModulo { get; set; }
        /// <summary>
        /// Stored as a byte, so the priority value is limited to 0 through 255.
        /// </summary>
        public byte Priorita { get; set; }
        public string? Stato { get; set; }
        public bool? swPresenzaAllegati { get; set; }
        public bool? swLetturaChiusura { get; set; }       
        public string? SiglaOperatore { get; set; }
        public DateTime? DataOra { get; set; }
        public string? NomeTerminale { get; set; }
        public bool? swUrgenza { get; set; }
        /// <summary>
        /// No initializer, so this stays null until a caller assigns a list of Interventi records.
        /// </summary>
        public List<Interventi>? ListaInterventi { get; set; }
    }
}
