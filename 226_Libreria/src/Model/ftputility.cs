/*
 * A flat record whose icon and file locations are plain path strings; nothing here checks that
 * they exist.
 */
namespace Libreria.Model
{
    public class ftputility
    {
        public int Id { get; set; }
        public string NomeFile { get; set; }
        public string Descrizione { get; set; }
        public string PercorsoIcona { get; set; }
        public string PercorsoFile { get; set; }
    }
}
