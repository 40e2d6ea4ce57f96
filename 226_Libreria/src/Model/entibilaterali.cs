/*
 * Entity with optional percentage and amount decimals, text fields for codes, IBANs and addresses,
 * and a collection of aziendeattivita that the constructor creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella entibilaterali
    /// </summary>
    public class entibilaterali
    {
        public int Id { get; set; }
        /// <summary>
        /// All seven percentage and amount fields are decimal?, so null is distinct from 0 and
        /// readers must handle both.
        /// </summary>
        public decimal? PercentualeAzienda { get; set; }
        public decimal? PercentualeDipendente { get; set; }
        public decimal? PercentualeSolidarieta { get; set; }
        public decimal? ImportoAzienda { get; set; }
        public decimal? ImportoDipendente { get; set; }
        public decimal? ImportoAziendaPartTime { get; set; }
        public decimal? ImportoDipendentePartTime { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Iban1, Iban2 and Iban3 are three independent strings, and this class applies no format
        /// check to them.
        /// </summary>
        public string Iban1 { get; set; }
        public string Iban2 { get; set; }
        public string Iban3 { get; set; }
        /// <summary>
        /// BaseImponibile is byte?, so it holds 0 to 255, or null.
        /// </summary>
        public byte? BaseImponibile { get; set; }
        public string CodiceF24 { get; set; }
        public string ContoCorrentePostale { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public int? OrePartTime { get; set; }
        public string IndirizzoPostale { get; set; }
        /// <summary>
        /// MeseEffettuazione is int?, and this class applies no range check to it.
        /// </summary>
        public int? MeseEffettuazione { get; set; }
        public string TipoPercentualeSolidarieta { get; set; }
        public virtual List<aziendeattivita>? aziendeattivita { get; set; }

        public entibilaterali()
        {
            this.aziendeattivita = new List<aziendeattivita>();
        }
    }
}
