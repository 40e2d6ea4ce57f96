/*
 * Describes one charge line of an event: the service, a date range, a quantity and a unit value,
 * with Totale derived as their product. The class implements IDataErrorInfo, so a bound form can
 * ask for an error one field at a time. Each such lookup also recomputes IsValid over all the
 * required fields.
 */
using System;

namespace MatrimoniEventi.Model
{
    public class Matrimoniaddebiti : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        private int idevento;
        private int idservizio;
        private DateTime datainizio;
        private DateTime? datafine;
        private decimal quantita;
        private decimal valore;
        private string addebito;
        private string codiceiva;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }
        public int IdEvento
        {
            get { return idevento; }
            set
            {
                idevento = value;
                OnPropertyChanged("IdEvento");
            }

        }


        public int IdServizio
        {
            get { return idservizio; }
            set
            {
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }

        }
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }

        }
        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }

        }

        /// <summary>
        /// Changing the quantity also raises Totale, since Totale has no setter of its own that
        /// could notify bindings.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
                OnPropertyChanged("Totale");
            }

        }

        /// <summary>
        /// Same double notification as Quantita, because Totale depends on both.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
                OnPropertyChanged("Totale");
            }

        }

        public string Addebito
        {
            get
            {
                return addebito;
            }
            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }

        /// <summary>
        /// Computed on every read and never stored: valore 40.00 times quantita 2.5 gives 100.000.
        /// </summary>
        public decimal Totale => valore * quantita;

        public string CodiceIva
        {
            get
            {
                return codiceiva;
            }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        /// <summary>
        /// No error for the object as a whole; every message comes from the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Each call resets IsValid to true and re-runs all five checks, but returns text only for
        /// the column asked for. Example: with IdEvento 0 and Quantita 3, asking for Quantita
        /// returns null yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string result = "Campo obbligatorio";
                string errorMessage = null;
                if (IdEvento == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdEvento))
                        errorMessage = result;
                }
                if (IdServizio == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdServizio))
                        errorMessage = result;
                }
                // Compares the nullable end date with DateTime.MinValue, so a null DataFine passes
                // and only an explicit MinValue fails.
                if (DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataFine))
                        errorMessage = result;
                }
                // Zero fails here and in the Valore check below, while negative amounts pass.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Quantita))
                        errorMessage = result;
                }
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Valore))
                        errorMessage = result;
                }
                return errorMessage;
            }
        }
    }
}
