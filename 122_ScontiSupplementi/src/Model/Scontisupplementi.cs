/*
 * Bindable model of one discount or supplement, edited on screen and passed by the provider to and
 * from the database entity. Each setter stores the value and raises OnPropertyChanged with the
 * exact property name as a string, so that string must change along with any property rename. The
 * IDataErrorInfo members feed WPF validation. Only Codice and Descrizione are checked, and the
 * check also sets the inherited IsValid flag.
 */
using Libreria;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;

namespace ScontiSupplementi.Model
{
    public class Scontisupplementi : ZENRELORModel, IDataErrorInfo
    {
        int id;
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

        string codice;
        [LunghezzaMax(20)]
        [ToUpper(true)]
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

        string descrizione;
        [LunghezzaMax(50)]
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

        string tipo;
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

        int idreparto;
        public int IdReparto
        {
            get
            {
                return idreparto;
            }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        bool? swearly;
        public bool? swEarly
        {
            get
            {
                return swearly;
            }
            set
            {
                swearly = value;
                OnPropertyChanged("swEarly");
            }
        }

        decimal? valore;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Valore
        {
            get
            {
                return valore;
            }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }

        byte? ospite;
        [CifreIntere(1)]
        public byte? Ospite
        {
            get
            {
                return ospite;
            }
            set
            {
                ospite = value;
                OnPropertyChanged("Ospite");
            }
        }

        bool? swevidenzaprezzi;
        public bool? swEvidenzaPrezzi
        {
            get
            {
                return swevidenzaprezzi;
            }
            set
            {
                swevidenzaprezzi = value;
                OnPropertyChanged("swEvidenzaPrezzi");
            }
        }

        bool? swsolofood;
        public bool? swSoloFood
        {
            get
            {
                return swsolofood;
            }
            set
            {
                swsolofood = value;
                OnPropertyChanged("swSoloFood");
            }
        }

        /// <summary>
        /// Never reports an object-level error; all messages come from the indexer.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here and then worked out from both required fields on every
                // call, whatever column is asked for. It therefore describes the whole object, not
                // only columnName.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;

                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") result = messaggio;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") result = messaggio;
                }

                // Only the column asked for gets the message. With Codice empty and Descrizione
                // "Cena", a query for "Descrizione" returns null, yet IsValid is still false.
                return result;
            }
        }

    }
}
