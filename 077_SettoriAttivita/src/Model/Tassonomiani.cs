/*
 * Plain data holder with auto-properties that raises no change events and has no validation.
 */
namespace SettoriAttivita.Model
{
    public class Tassonomiani
    {
        public int Id { get; set; }
        public string TassonomiaXblr { get; set; }
        public string Descrizione { get; set; }
        public bool? swCollegabile { get; set; }
        public string TipoValore { get; set; }

    }
}
