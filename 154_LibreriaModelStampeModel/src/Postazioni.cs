/*
 * Station record with id, code and terminal name that validates itself through IDataErrorInfo,
 * requiring Codice and NomeTerminale to be non-empty.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace LibreriaModelStampe.Model
{
    public class Postazioni : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        string codice;
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        string nometerminale;

        [OrdineClasse(Valore = 0)]
        public string NomeTerminale { get => nometerminale; set { nometerminale = value; OnPropertyChanged("NomeTerminale"); } }

        /// <summary>
        /// Always null, so errors are reported only per column through the indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Every indexer read recomputes IsValid from both required fields, whatever
                // columnName is: asking for "Id" with Codice empty returns null yet leaves IsValid
                // false.
                IsValid = true;

                string messagObbligatorio = "Campo obbligatorio";

                string result = null;
                if (String.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") result = messagObbligatorio; }
                if (String.IsNullOrEmpty(NomeTerminale)) { IsValid = false; if (columnName == "NomeTerminale") result = messagObbligatorio; }

                return result;
            }
        }
    }
}
