/*
 * Plain record of nullable fields; Rigo is byte?, the same type as Dipendenti.TurnoRigo.
 */
namespace GPCalcoloDati.Model
{
    public class Gpturni
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public int? IdGPTurni { get; set; }
        public int? IdCodiciOrario { get; set; }
        public byte? Rigo { get; set; }
    }
}
