/*
 * Channel record with an id, a description and a type, which reports validation through
 * IDataErrorInfo. The indexer forwards each column query to Validate, and Validate recomputes the
 * inherited IsValid flag for the whole record. Only the queried column gets a message back.
 */
using Libreria;
using System.ComponentModel;

namespace PartenzeArrivi.Model
{
    public class Canali : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string descrizione;
        private string tipo;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id=value;
                OnPropertyChanged("Id");
            }
        }


        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione=value;
                OnPropertyChanged("Descrizione");
            }
        }


        [LunghezzaMax(1)]
        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo=value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// The object-level error is always null, so messages come only from the per-column
        /// indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName] => Validate(columnName);

        /// <summary>
        /// Both fields are checked on every call, whatever the column. For example, with
        /// Descrizione "Hotel" and Tipo empty, asking for "Descrizione" returns null yet leaves
        /// IsValid false, while asking for "Tipo" returns "Campo obbligatorio".
        /// </summary>
        private string Validate(string columnName)
        {
            IsValid = true;
            string errore = "Campo obbligatorio";
            string msg = null;
            if (string.IsNullOrEmpty(Descrizione))
            {
                IsValid = false;
                if (columnName == "Descrizione")
                    msg = errore;
            }
            if (string.IsNullOrEmpty(Tipo))
            {
                IsValid = false;
                if (columnName == "Tipo")
                    msg = errore;
            }
            return msg;
        }

    }
}
