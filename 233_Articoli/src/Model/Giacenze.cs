/*
 * Editable stock-balance row for one article-deposit pair in an Esercizio and Sezionale, holding
 * initial and LIFO quantity and value plus derived average costs. InizialeMedio and LifoMedio are
 * recomputed on every read as value divided by quantity, passed through Arrotonda with the
 * CifreDecimaliPrezzo setting from ArchiviProvider.GetDgMagazzino(). The quantity and value
 * setters also notify the matching average so bindings reread it. The IDataErrorInfo indexer
 * requires non-zero Esercizio and Sezionale, and the constructor presets Sezionale to 1.
 */
namespace Articoli.Model
{
    using Libreria;
    using LibreriaMagazzino.Model;

    public class Giacenze : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Campi

        private int id;
        private int idarticolodeposito;
        private short esercizio;
        private short sezionale;
        private decimal? inizialequantita;
        private decimal? inizialevalore;
        private decimal? inizialemedio;
        private decimal? costoultimoannoprecedente;
        private decimal? stockquantita;
        private decimal? lifoquantita;
        private decimal? lifovalore;
        private decimal? lifomedio;
        /// <summary>
        /// Attached calculation object; nothing in this class reads it or feeds it into the
        /// averages.
        /// </summary>
        private GiacenzeCalcolo giacenzecalcolo;

        #endregion Campi

        #region Proprietà

        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        public int IdArticoloDeposito
        {
            get { return this.idarticolodeposito; }
            set
            {
                this.idarticolodeposito = value;
                this.OnPropertyChanged("IdArticoloDeposito");
            }
        }

        /// <summary>
        /// Esercizio is a short marked CifreIntere(4); 0 is the unset value the indexer rejects.
        /// </summary>
        [CifreIntere(4)]
        public short Esercizio
        {
            get { return this.esercizio; }
            set
            {
                this.esercizio = value;
                this.OnPropertyChanged("Esercizio");
            }
        }

        [CifreIntere(2)]
        public short Sezionale
        {
            get { return this.sezionale; }
            set
            {
                this.sezionale = value;
                this.OnPropertyChanged("Sezionale");
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(5)]
        public decimal? InizialeQuantita
        {
            get { return this.inizialequantita; }
            set
            {
                this.inizialequantita = value;
                this.OnPropertyChanged("InizialeQuantita");
                // Notifying InizialeMedio makes bound views re-run its getter, which is the only
                // place the average is recalculated.
                this.OnPropertyChanged("InizialeMedio");
            }
        }

        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? InizialeValore
        {
            get { return this.inizialevalore; }
            set
            {
                this.inizialevalore = value;
                this.OnPropertyChanged("InizialeValore");
                this.OnPropertyChanged("InizialeMedio");
            }
        }

        /// <summary>
        /// The getter passes Arrotonda the configured CifreDecimaliPrezzo, not the 5 given by this
        /// attribute.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(5)]
        public decimal? InizialeMedio
        {
            get
            {
                // The quotient is formed only when neither input IsNullOrZero; e.g. InizialeValore
                // 100 and InizialeQuantita 8 give 12.5 before Arrotonda, and otherwise the else
                // branch stores null instead of dividing.
                if (InizialeQuantita.IsNullOrZero() == false && InizialeValore.IsNullOrZero() == false)
                {
                    // The settings lookup runs on each read that reaches this branch, not once per
                    // instance.
                    this.inizialemedio =
                        ((InizialeValore / InizialeQuantita).Value
                        .Arrotonda((int)LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().CifreDecimaliPrezzo.Value));
                }
                else
                    inizialemedio = null;

                return inizialemedio;
            }
            // The getter always overwrites inizialemedio, so a value assigned here lasts only
            // until the next read replaces it with the quotient or null.
            set
            {

                inizialemedio = value;
                OnPropertyChanged("InizialeMedio");

            }
        }

        [CifreIntere(7)]
        [CifreDecimali(5)]
        public decimal? CostoUltimoAnnoPrecedente
        {
            get { return costoultimoannoprecedente; }
            set
            {
                costoultimoannoprecedente = value;
                OnPropertyChanged("CostoUltimoAnnoPrecedente");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(5)]
        public decimal? StockQuantita
        {
            get { return stockquantita; }
            set
            {
                stockquantita = value;
                OnPropertyChanged("StockQuantita");
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(5)]
        public decimal? LifoQuantita
        {
            get { return lifoquantita; }
            set
            {
                lifoquantita = value;
                OnPropertyChanged("LifoQuantita");
                // As with the initial fields, LifoMedio is notified so its derived value is
                // reread.
                OnPropertyChanged("LifoMedio");
            }
        }

        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? LifoValore
        {
            get { return lifovalore; }
            set
            {
                lifovalore = value;
                OnPropertyChanged("LifoValore");
                OnPropertyChanged("LifoMedio");
            }
        }

        [CifreIntere(7)]
        [CifreDecimali(5)]
        public decimal? LifoMedio
        {
            get
            {
                // Mirrors InizialeMedio: LifoValore / LifoQuantita when both pass the IsNullOrZero
                // check, null otherwise; e.g. 45 / 3 gives 15 before Arrotonda.
                if (LifoQuantita.IsNullOrZero() == false && LifoValore.IsNullOrZero() == false)
                {
                    this.lifomedio =
                            ((LifoValore / LifoQuantita).Value
                            .Arrotonda((int)LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().CifreDecimaliPrezzo.Value));
                }
                else
                    lifomedio = null;

                return lifomedio;
            }
            // As with InizialeMedio, the getter replaces any value set here on the next read.
            set
            {
                lifomedio = value;
                OnPropertyChanged("LifoMedio");
            }
        }

        #endregion Proprietà

        public Giacenze()
        {
            // Presets Sezionale so its required check passes on a new row; Esercizio stays 0 and
            // fails until assigned.
            this.Sezionale = 1;
        }

        #region IDataErrorInfo Members

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Both checks run on every lookup, so IsValid reflects Esercizio and Sezionale
                // together while only the queried column receives the message.
                IsValid = true;
                const string required = "Campo obbligatorio";
                string retval = null;

                if (this.Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") retval = required;
                }

                if (this.Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale") retval = required;
                }
                return retval;
            }
        }

        /// <summary>
        /// Sits in this region but plays no part in validation; it only stores the object and
        /// notifies on change.
        /// </summary>
        public GiacenzeCalcolo GiacenzeCalcolo
        {
       
            get
            {
                return giacenzecalcolo;
            }
            set
            {
                giacenzecalcolo = value;
                OnPropertyChanged("GiacenzeCalcolo");
            }
        }

        #endregion
    }
}
