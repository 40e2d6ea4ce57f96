/*
 * Represents a qualifiche row filed under one settori row through the required IdSettore. It
 * carries codes, contribution and exemption settings, and nullable switches. Four collections
 * reach the qualifichecontributi, rapportilavorovarianti, qualificheenti and prospetticontabili
 * rows that point back to it, and the constructor starts each as an empty list.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella qualifiche
    /// </summary>
    public class qualifiche
    {
        public int Id { get; set; }
        public int IdSettore { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string CodiceCtrMalattia { get; set; }
        public string CodiceCtrMaternita { get; set; }
        public string CodiceCtrAggiuntivo1 { get; set; }
        public string CodiceCtrAggiuntivo2 { get; set; }
        /// <summary>
        /// The sw flags are bool?, giving three states: true, false and null when never set. A test
        /// written as swVersamentoMarche == true treats null the same as false.
        /// </summary>
        public bool? swVersamentoMarche { get; set; }
        public string TipoContribuzione { get; set; }
        /// <summary>
        /// MesiPermanenza is a byte?, so it holds only null or 0 to 255. Assigning an int needs an
        /// explicit cast, which wraps silently above 255 unless done in a checked context.
        /// </summary>
        public byte? MesiPermanenza { get; set; }
        public string TipoMinimale { get; set; }
        public string CodiceEnpals { get; set; }
        public bool? swEsenzioneFPTfr { get; set; }
        public bool? swCongedoMatrimonialeEnte { get; set; }
        public string CodiceEsenzioneInps { get; set; }
        public string CodiceEsenzioneInail { get; set; }
        public string CodiceAgevolazioneEnpals { get; set; }
        public decimal? PercentualeEsenzioneInps { get; set; }
        public decimal? PercentualeEsenzioneInail { get; set; }
        public string TipoMalattia { get; set; }
        public string QualificaAssicurativa { get; set; }
        public virtual settori settori { get; set; }
        public virtual List<qualifichecontributi>? qualifichecontributi { get; set; }
        public virtual List<rapportilavorovarianti>? rapportilavorovarianti { get; set; }
        public virtual List<qualificheenti>? qualificheenti { get; set; }
        public virtual List<prospetticontabili>? prospetticontabili { get; set; }

        /// <summary>
        /// Entity Framework calls this parameterless constructor when it materialises a row, and
        /// callers can add children without a null check. The lists are filled only when the
        /// related rows are loaded, so an empty list alone does not prove the database has no
        /// children.
        /// </summary>
        public qualifiche()
        {
            this.qualifichecontributi = new List<qualifichecontributi>();
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.qualificheenti = new List<qualificheenti>();
            this.prospetticontabili = new List<prospetticontabili>();
        }
    }
}
