/*
 * Holds a sector with a description and a short type code, and validates both as required through
 * IDataErrorInfo. A new instance starts with Tipo already filled, so at first only an empty
 * Descrizione makes it invalid.
 */
using System.ComponentModel;
using Libreria;

namespace SettoriContributivi.Model
{
    /// <summary>
    /// Sector record bound to the screen; every setter raises a change notice under the property's
    /// own name, so a renamed property needs bridator string changed too.
    /// </summary>
    public class Settori : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private string descrizione;
        [LunghezzaMax(40)] public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private string tipo;
        [LunghezzaMax(2)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        /// <summary>
        /// Assigns through the property rather than the field, so the change notice fires; this
        /// default lets Tipo pass the required check until a caller clears it.
        /// </summary>
        public Settori()
        {
            Tipo = "ND";
        }
        /// <summary>
        /// Always null, so only the indexer below reports errors, one column at a time.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Rechecks both required fields on every call and sets the inherited IsValid from them,
        /// returning the message only for the column asked about. Example: with Descrizione empty,
        /// asking for "Tipo" returns null but IsValid is still false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgError = "Campo obbligatorio";
                string error = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        error = msgError;
                }
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        error = msgError;
                }

                return error;
            }
        }
    }
}
