/*
 * Holds one stock balance record for an item-depot row, keyed by year and section: opening
 * quantity and value, last year's cost, stock quantity, and LIFO quantity and value. InizialeMedio
 * and LifoMedio are worked out on every read as value divided by quantity, rounded with the price
 * decimal count fetched from ArchiviProvider.GetDgMagazzino. The quantity and value setters also
 * announce the matching average, so bound views re-read it. The constructor sets Sezionale to 1,
 * and IDataErrorInfo requires nonzero Esercizio and Sezionale.
 */
using System;
using System.ComponentModel;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;

namespace Giacenze.Model
{
    public class Giacenze : Libreria.ZENRELORModel, IDataErrorInfo
    {
        #region Dichiarazione variabili
        private int id;
        private int idarticolodeposito;
        private Int16 esercizio;
        private Int16 sezionale;
        private decimal? inizialequantita;
        private decimal? inizialevalore;
        /// <summary>
        /// Acts only as scratch space for the getter, which overwrites it on each read.
        /// </summary>
        private decimal? inizialemedio;
        private decimal? costoultimoannoprecedente;
        private decimal? stockquantita;
        private decimal? lifoquantita;
        private decimal? lifovalore;
        private decimal? lifomedio;
        private GiacenzeCalcolo giacenzecalcolo;
        #endregion

        #region Proprietà pubbliche

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdArticoloDeposito
        {
            get { return idarticolodeposito; }
            set
            {
                idarticolodeposito = value;
                OnPropertyChanged("IdArticoloDeposito");
            }
        }

        [CifreIntere(4)]
        public Int16 Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }

        [CifreIntere(2)]
        public Int16 Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(5)]
        public decimal? InizialeQuantita
        {
            get { return inizialequantita; }
            set
            {
                inizialequantita = value;
                OnPropertyChanged("InizialeQuantita");
                // InizialeMedio is derived from this field, so its change is announced too.
                OnPropertyChanged("InizialeMedio");
            }
        }

        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? InizialeValore
        {
            get { return inizialevalore; }
            set
            {
                inizialevalore = value;
                OnPropertyChanged("InizialeValore");
                OnPropertyChanged("InizialeMedio");
            }
        }

        [CifreIntere(7)]
        [CifreDecimali(5)]
        public decimal? InizialeMedio
        {
            get
            {
                // Both operands must be non-null and nonzero: a zero quantity would divide by
                // zero, and a zero value yields null rather than an average of 0. For example,
                // value 100 and quantity 3 give 33.333…, which is then passed to Arrotonda with
                // the configured price decimals. The settings are fetched again on each read.
                if (!InizialeQuantita.IsNullOrZero() && !InizialeValore.IsNullOrZero())
                    inizialemedio = FunzioniNumeriche.Arrotonda((InizialeValore / InizialeQuantita).Value, (int)LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().CifreDecimaliPrezzo.Value);
                else inizialemedio = null;
                return inizialemedio;

            }
            set
            {
                // The getter recomputes on every read, so a value stored here is replaced the next
                // time InizialeMedio is read.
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
                // Announces LifoMedio as well, since it is computed from this quantity.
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
                // Same rule as InizialeMedio: the result is null unless both LIFO quantity and
                // value are nonzero, and otherwise it is value over quantity rounded to the price
                // decimals.
                if (!LifoQuantita.IsNullOrZero() && !LifoValore.IsNullOrZero())
                    lifomedio = FunzioniNumeriche.Arrotonda((LifoValore / LifoQuantita).Value, (int)LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().CifreDecimaliPrezzo.Value);
                else lifomedio = null;
                return lifomedio;

            }
            set
            {
                // Replaced on the next read, as with InizialeMedio.
                lifomedio = value;
                OnPropertyChanged("LifoMedio");
            }
        }

        #endregion

        public Giacenze()
        {
            // Starting at 1 keeps a new record clear of the Sezionale check, and going through the
            // property also raises its notification.
            Sezionale = 1;
        }

        #region IDataErrorInfo Interface

        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Definizione dei campi obbligatori
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Both checks run on every query, so IsValid turns false when either field is 0,
                // even if a third column is asked; each message is returned only for its own
                // column.
                IsValid = true;
                string strError = "Campo obbligatorio";
                string retError = null;

                if (this.Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") retError = strError;
                }

                if (this.Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale") retError = strError;
                }


                return retError;
            }
        }
        #endregion

        /// <summary>
        /// Viene impostata solo nel caso di Inventario Rientro in quanto per le giacenze
        /// di Uscita e Rientro è necessario deognare quali si intendono caricare nell'Inventario.
        /// Necessario per Inventario RIENTRO (Null = tutte le ULTIME registrazioni di Uscita-Rientro
        /// verranno caricate come Valori di Partenza dell'Inventario Rientro)
        /// oppure specificare le Giacenze RIENTRO/USCITA selezionate dall'utente
        /// </summary>
        public GiacenzeCalcolo GiacenzeCalcolo
        {
            get { return giacenzecalcolo; }
            set
            {
                giacenzecalcolo = value;
                OnPropertyChanged("GiacenzeCalcolo");
            }
        }
    }
}
