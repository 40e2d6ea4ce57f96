/*
 * Holds ten nullable amount columns, ImportoCorrispettivo01 to ImportoCorrispettivo10, for
 * printing; unlike StampaCorrispettivi it has no register or date, so an instance carries only the
 * amounts.
 */
using Libreria;

namespace Corrispettivi.Model
{
    /// <summary>
    /// Model StampaRiepilogoCorrispettivi
    /// </summary>
    public class StampaRiepilogoCorrispettivi : Libreria.ZENRELORModel
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public StampaRiepilogoCorrispettivi()
        {
        }

        #endregion

        #region Proprietà

        /// <summary>
        /// Nullable, so a column with nothing to print stays null rather than 0, and report code
        /// must handle null.
        /// </summary>
        public decimal? ImportoCorrispettivo01 { get; set; }

        public decimal? ImportoCorrispettivo02 { get; set; }

        public decimal? ImportoCorrispettivo03 { get; set; }

        public decimal? ImportoCorrispettivo04 { get; set; }

        public decimal? ImportoCorrispettivo05 { get; set; }

        public decimal? ImportoCorrispettivo06 { get; set; }

        public decimal? ImportoCorrispettivo07 { get; set; }

        public decimal? ImportoCorrispettivo08 { get; set; }

        public decimal? ImportoCorrispettivo09 { get; set; }

        public decimal? ImportoCorrispettivo10 { get; set; }

        #endregion
    }
}
