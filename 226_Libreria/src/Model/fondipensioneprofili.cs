/*
 * Entity under one fondipensione, set by the required IdFondiPensione. It holds optional
 * percentages, amounts, calculation bases and flags, plus a collection of rapportilavoro that the
 * constructor creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella fondipensioneprofili
    /// </summary>
    public class fondipensioneprofili
    {
        public int Id { get; set; }
        public int IdFondiPensione { get; set; }
        /// <summary>
        /// All nine decimal fields are nullable, so a profile can set a percentage, an amount, both
        /// or neither, and readers must allow for null in each.
        /// </summary>
        public decimal? PercentualeTfr { get; set; }
        public decimal? PercentualeAzienda { get; set; }
        public decimal? PercentualeDipendente { get; set; }
        public decimal? ImportoAzienda { get; set; }
        public decimal? ImportoDipendente { get; set; }
        public decimal? MassimaleMensile { get; set; }
        public decimal? PercentualeSolidarieta { get; set; }
        public decimal? ImportoIscrizione { get; set; }
        public decimal? ImportoIscrizioneDipendente { get; set; }
        public bool? swEsclusioneMensAggiuntive { get; set; }
        /// <summary>
        /// BaseCalcoloAzienda and BaseCalcoloDipendente are byte?, so each holds 0 to 255, or null.
        /// </summary>
        public byte? BaseCalcoloAzienda { get; set; }
        public byte? BaseCalcoloDipendente { get; set; }
        public string Descrizione { get; set; }
        public bool? swRiproporzionamentoPartTime { get; set; }
        public virtual List<rapportilavoro>? rapportilavoro { get; set; }
        public virtual fondipensione fondipensione { get; set; }

        public fondipensioneprofili()
        {
            // With the list created empty, a new profile can take rapportilavoro entries without a
            // null check.
            this.rapportilavoro = new List<rapportilavoro>();
        }
    }
}
