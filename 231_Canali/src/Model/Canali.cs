/*
 * Holds one channel record as a bindable model: each property setter stores the value and raises a
 * change notification under the property's name. The IDataErrorInfo indexer reports which required
 * fields are empty and updates IsValid. New instances start with Tipo set to "C".
 */
namespace Canali.Model
{
    using Libreria;
    using System.ComponentModel;

    public class Canali : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private string descrizione;
        /// <summary>
        /// The attribute puts a length limit of 50 on Descrizione; Tipo below carries a limit of 1,
        /// which fits one-letter codes such as "C".
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        string sigla;
        public string Sigla
        {
            get { return sigla; }
            set
            {
                sigla = value;
                OnPropertyChanged("Sigla");
            }
        }

        bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        public Canali()
        {
            // The default is set through the property so that listeners are notified; with Tipo
            // already "C", only an empty Descrizione makes a new record invalid.
            Tipo = "C";
        }

        #region IDataErrorInfo implementazione

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed on every lookup whichever column is asked for, so it
                // covers both fields: a query for "Tipo" with Descrizione empty returns null but
                // still sets IsValid to false.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") result = messaggio;
                }
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") result = messaggio;
                }
                return result;
            }
        }
        #endregion

    }
}
