/*
 * Holds one group row with a type, code, description, optional parent and optional voice
 * reference, and each change is notified through the inherited OnPropertyChanged. The
 * IDataErrorInfo indexer is the only validation: it requires Tipo alone and refreshes the
 * inherited IsValid flag on every call.
 */
using Libreria;
using System.ComponentModel;

namespace VociAmmortamento.Model
{
    /// <summary>
    /// Model che rappresenta i dati della tabella Cespiti gruppi
    /// </summary>

    public class Cespitigruppi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int? idparent;
        private string tipo;
        private string codice;
        private int? idvoce;
        private string descrizione;

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Null is a valid value, and the indexer does not require a parent.
        /// </summary>
        public int? IdParent
        {
            get
            {
                return idparent;
            }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        /// <summary>
        /// The setter stores the string as given; LunghezzaMax(1) is not enforced here.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        [LunghezzaMax(10)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public int? IdVoce
        {
            get
            {
                return idvoce;
            }
            set
            {
                idvoce = value;
                OnPropertyChanged("IdVoce");
            }
        }

        [LunghezzaMax(500)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// This always returns null, so no object-level message is reported and errors surface only
        /// per column.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first, so a group that was invalid becomes valid again once
                // Tipo is filled.
                IsValid = true;

                string ErroreCampoVuoto = "Campo obbligatorio";

                string risultato = null;

                // Null and "" fail, but a single space passes because IsNullOrEmpty does not trim.
                // Codice and Descrizione may stay empty.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        risultato = ErroreCampoVuoto;
                }

                return risultato;
            }
        }

    }

}
