using System;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Attached file, bound to bridator owner through the source name plus that source's id.
    /// </summary>
    [Serializable]
    public class Documentiallegati
    {
        public int Id { get; set; }
        public string Provenienza { get; set; }
        public int IdProvenienza { get; set; }
        public string FileAllegato { get; set; }
        public string NomeFile { get; set; }
    }
}
