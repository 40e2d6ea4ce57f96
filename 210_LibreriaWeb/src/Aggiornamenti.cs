/*
 * Plain mutable record for one release entry: an id, a release label, a date, a file name and
 * notes, plus a selection flag and a nullable downloaded flag.
 */
namespace LibreriaWeb
{
    public class Aggiornamenti
    {
        public int Id { get; set; }
        public string? Release { get; set; }
        public DateTime DataRilascio { get; set; }
        public string? NomeFile { get; set; }
        public string? NoteFile { get; set; }
        public bool Selezionato { get; set; }
        public bool? swScaricato { get; set; }
    }
}
