/*
 * Holds one CodiceIva row of purchase, non-deductible and sales totals (Imponibile and Imposta),
 * plus a Compensazione value and an swOmaggio flag. Every setter stores the value and then passes
 * the property's name to the inherited OnPropertyChanged. It does this on every assignment,
 * including one that repeats the current value. All amounts and the flag are nullable, so null
 * stays distinct from zero.
 */
using Libreria;

namespace LiquidazioneIva.Model
{
    public class AcquistiVendite : ZENRELORModel
    {
        private string codiceiva;
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                // The field is stored before notifying, so a handler that reads CodiceIva sees the
                // new value rather than the old one.
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        private decimal? compensazione;
        public decimal? Compensazione
        {
            get { return compensazione; }
            set
            {
                compensazione = value;
                OnPropertyChanged("Compensazione");
            }
        }

        private string descrizionecodiceiva;
        public string DescrizioneCodiceIva
        {
            get { return descrizionecodiceiva; }
            set
            {
                descrizionecodiceiva = value;
                OnPropertyChanged("DescrizioneCodiceIva");
            }
        }

        /// <summary>
        /// Imponibile and Imposta come in pairs for each side, and nothing here checks that an
        /// Imposta matches its Imponibile.
        /// </summary>
        private decimal? imponibileacquisti;
        public decimal? ImponibileAcquisti
        {
            get { return imponibileacquisti; }
            set
            {
                imponibileacquisti = value;
                OnPropertyChanged("ImponibileAcquisti");
            }
        }

        private decimal? impostaacquisti;
        public decimal? ImpostaAcquisti
        {
            get { return impostaacquisti; }
            set
            {
                impostaacquisti = value;
                OnPropertyChanged("ImpostaAcquisti");
            }
        }

        private decimal? imponibileindetraibile;
        public decimal? ImponibileIndetraibile
        {
            get { return imponibileindetraibile; }
            set
            {
                imponibileindetraibile = value;
                OnPropertyChanged("ImponibileIndetraibile");
            }
        }

        private decimal? impostaindetraibile;
        public decimal? ImpostaIndetraibile
        {
            get { return impostaindetraibile; }
            set
            {
                impostaindetraibile = value;
                OnPropertyChanged("ImpostaIndetraibile");
            }
        }

        private decimal? imponibilevendite;
        public decimal? ImponibileVendite
        {
            get { return imponibilevendite; }
            set
            {
                imponibilevendite = value;
                OnPropertyChanged("ImponibileVendite");
            }
        }

        private decimal? impostavendite;
        public decimal? ImpostaVendite
        {
            get { return impostavendite; }
            set
            {
                impostavendite = value;
                OnPropertyChanged("ImpostaVendite");
            }
        }

        /// <summary>
        /// The notified name keeps the lowercase sw prefix of the property. The string literals are
        /// not checked against the property names, so a rename must change both.
        /// </summary>
        private bool? swomaggio;
        public bool? swOmaggio
        {
            get { return swomaggio; }
            set
            {
                swomaggio = value;
                OnPropertyChanged("swOmaggio");
            }
        }
    }
}
