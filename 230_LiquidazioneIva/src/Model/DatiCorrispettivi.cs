/*
 * Bindable row of receipt figures for one VAT code. Each setter stores its value and then raises a
 * change notification under the property's own name. There is no equality check, so listeners hear
 * about every assignment, even when the value is unchanged.
 */
using Libreria;
// ReSharper disable InconsistentNaming

namespace LiquidazioneIva.Model
{
    /// <summary>
    /// One row of receipts per VAT code. The Compensazione and swOmaggio fields are stored as
    /// given, and the class does no arithmetic of bridator own.
    /// </summary>
    public class DatiCorrispettivi : ZENRELORModel
    {
        /// <summary>
        /// CodiceIva is not checked for null, empty or repeated codes across rows; any string is
        /// stored.
        /// </summary>
        private string codiceiva;
        /// <summary>
        /// Every amount is nullable, so null (never set) stays distinct from zero. Setters accept
        /// any value, including negatives.
        /// </summary>
        private decimal? compensazione;
        private string descrizionecodiceiva;
        private decimal? importoacquisti;
        private decimal? percentualeacquisti;
        private decimal? importoventilato;
        private decimal? importocorrispettivi;
        private decimal? totalecorrispettivi;
        private decimal? imponibilecorrispettivi;
        private decimal? impostacorrispettivi;
        private bool? swomaggio;

        public string CodiceIva { get { return codiceiva; } set { codiceiva = value; OnPropertyChanged("CodiceIva"); } }
        public decimal? Compensazione { get { return compensazione; } set { compensazione = value; OnPropertyChanged("Compensazione"); } }
        public string DescrizioneCodiceIva { get { return descrizionecodiceiva; } set { descrizionecodiceiva = value; OnPropertyChanged("DescrizioneCodiceIva"); } }
        public decimal? ImportoAcquisti { get { return importoacquisti; } set { importoacquisti = value; OnPropertyChanged("ImportoAcquisti"); } }
        /// <summary>
        /// PercentualeAcquisti is stored as given; no range or scale is enforced here.
        /// </summary>
        public decimal? PercentualeAcquisti { get { return percentualeacquisti; } set { percentualeacquisti = value; OnPropertyChanged("PercentualeAcquisti"); } }
        public decimal? ImportoVentilato { get { return importoventilato; } set { importoventilato = value; OnPropertyChanged("ImportoVentilato"); } }
        public decimal? ImportoCorrispettivi { get { return importocorrispettivi; } set { importocorrispettivi = value; OnPropertyChanged("ImportoCorrispettivi"); } }
        public decimal? TotaleCorrispettivi { get { return totalecorrispettivi; } set { totalecorrispettivi = value; OnPropertyChanged("TotaleCorrispettivi"); } }
        public decimal? ImponibileCorrispettivi { get { return imponibilecorrispettivi; } set { imponibilecorrispettivi = value; OnPropertyChanged("ImponibileCorrispettivi"); } }
        public decimal? ImpostaCorrispettivi { get { return impostacorrispettivi; } set { impostacorrispettivi = value; OnPropertyChanged("ImpostaCorrispettivi"); } }
        /// <summary>
        /// swOmaggio is a three-state bool?, so readers must handle null separately from false. The
        /// string passed to OnPropertyChanged must match the property name exactly, or listeners
        /// keyed on that name will not refresh.
        /// </summary>
        public bool? swOmaggio { get { return swomaggio; } set { swomaggio = value; OnPropertyChanged("swOmaggio"); } }
    }
}
