/*
 * Generic code and description row with a subtype, grouped under a tipitabelle entry through the
 * short IdTipitabelle.
 */
namespace Libreria.Model
{
    public class tabelle
    {
        public int Id { get; set; }
        public short IdTipitabelle { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Sottotipo { get; set; }

        public virtual tipitabelle tipitabelle { get; set; }

    }
}
