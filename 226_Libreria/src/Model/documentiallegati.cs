/*
 * Entity with no navigations: an int IdProvenienza beside a string Provenienza, plus the strings
 * FileAllegato and NomeFile.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella documentiallegati
    /// </summary>
    public class documentiallegati
    {
        public int Id { get; set; }
        public string Provenienza { get; set; }
        public int IdProvenienza { get; set; }
        public string FileAllegato { get; set; }
        public string NomeFile { get; set; }
    }
}
