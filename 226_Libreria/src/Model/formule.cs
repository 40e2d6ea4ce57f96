/*
 * Entity with Tipo, Nome and Area strings, an optional LicenzaUso, a required Data and two file
 * strings; it has no navigations.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella formule
    /// </summary>
    public class formule
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public string Nome { get; set; }
        public int? LicenzaUso { get; set; }
        public string FileAllegato { get; set; }
        public string FileSecondario { get; set; }
        public DateTime Data { get; set; }
        public string Area { get; set; }
    }
}
