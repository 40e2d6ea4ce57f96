/*
 * Records a printed receipt with its source (a Provenienza string plus IdProvenienza), print date
 * and time, receipt and closing numbers, an optional PDF flag and an email address. The source is
 * not a navigation property, only a string paired with an int.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datirt
    /// </summary>
    public class datirt
    {
        public int Id { get; set; }
        public string Provenienza { get; set; }
        public int IdProvenienza { get; set; }
        public DateTime DataOraStampa { get; set; }
        public int? CodiceScontrino { get; set; }
        public int NumeroScontrino { get; set; }
        public int NumeroChiusura { get; set; }
        public bool? swStampaPdf { get; set; }
        public string IndirizzoEmail { get; set; }
    }
}
