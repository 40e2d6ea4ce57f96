using System;

namespace Corrispettivi.Model
{
    /// <summary>
    /// Model StampaCorrispettivi
    /// </summary>
    public class StampaCorrispettivi : Libreria.ZENRELORModel
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public StampaCorrispettivi()
        {
        }

        #endregion

        #region Proprietà

        /// <summary>
        /// The register number is kept together with bridator description so each line prints without a
        /// lookup.
        /// </summary>
        public int Sezionale { get; set; }

        public string DescrizioneSezionale { get; set; }

        public DateTime DataCorrispettivi { get; set; }

        /// <summary>
        /// Ten fixed amount columns, 01 to 10. Null leaves a column empty, which is different from
        /// a zero amount.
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
