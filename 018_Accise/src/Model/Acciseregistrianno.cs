/*
 * Holds one year entry of an excise register, tied to its parent register by IdAcciseRegistro. Its
 * setters raise change notifications, and its IDataErrorInfo indexer requires four fields.
 */
using System.ComponentModel;
using Libreria;

namespace Accise.Model
{
    public class Acciseregistrianno : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// Key of the parent Acciseregistri row; 0 counts as missing in the indexer.
        /// </summary>
        private int idacciseregistro;
        private int esercizio;
        private string protocolloregistro;
        private int annoregistro;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdAcciseRegistro
        {
            get => idacciseregistro;
            set
            {
                idacciseregistro = value;
                OnPropertyChanged("IdAcciseRegistro");
            }
        }

        [Libreria.CifreIntere(4)]
        public int Esercizio
        {
            get => esercizio;
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }

        [Libreria.LunghezzaMax(10)]
        public string ProtocolloRegistro 
        {
            get => protocolloregistro; 
            set
            {
                protocolloregistro = value;
                OnPropertyChanged("ProtocolloRegistro");
            }
        }
        
        [Libreria.CifreIntere(4)]
        public int AnnoRegistro
        {
            get => annoregistro; 
            set
            {
                annoregistro = value;
                OnPropertyChanged("AnnoRegistro");
            }
        }

        public string Error { get => null; }

        /// <summary>
        /// All four checks run on every call, so IsValid ends false if any one fails, while the
        /// message only comes back for the asked column. A fresh instance has IdAcciseRegistro,
        /// Esercizio and AnnoRegistro at 0 and ProtocolloRegistro null. It therefore starts
        /// invalid, and asking for "Esercizio" returns "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Obbligo inserimento di tutti i campi obbligatori
                IsValid = true;
                string msgcampoobbligatorio = "Campo obbligatorio";
                string mesaggio = null;
                // At most one of these branches sets mesaggio, since columnName can match only one
                // name, so the order of the checks does not change the returned text.
                if (IdAcciseRegistro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAcciseRegistro") mesaggio = msgcampoobbligatorio;
                }
                if (Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") mesaggio = msgcampoobbligatorio;
                }
                if (string.IsNullOrEmpty(ProtocolloRegistro))
                {
                    IsValid = false;
                    if (columnName == "ProtocolloRegistro") mesaggio = msgcampoobbligatorio;
                }
                if (AnnoRegistro == 0)
                {
                    IsValid = false;
                    if (columnName == "AnnoRegistro") mesaggio = msgcampoobbligatorio;
                }
                return mesaggio;
            }
        }
    }
}
