/*
 * Holds one note of a return, a code and a text linked to a header by the nullable IdTestata, and
 * reports missing values through IDataErrorInfo. Each setter stores the value and raises
 * OnPropertyChanged under the property's own name, without comparing it with the old value.
 */
using System.ComponentModel;

namespace DichiarazioniAnnuali.Model
{
    public class Annotazioni770 : Libreria.ZENRELORModel, IDataErrorInfo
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

        /// <summary>
        /// Nullable, so a note can be stored without a header link, and the indexer does not check
        /// it.
        /// </summary>
        private int? idtestata;

        public int? IdTestata
        {
            get { return idtestata; }
            set
            {
                idtestata = value;
                OnPropertyChanged("IdTestata");
            }
        }

        private string codice;

        [Libreria.LunghezzaMax(2)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string descrizione;

        [Libreria.LunghezzaMax(999)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Always null, so only the per-column messages are reported.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here and then cleared by either empty field, whatever column is
                // asked. With Codice "A" and Descrizione "", this["Codice"] returns null yet
                // IsValid ends false.
                IsValid = true;
                string msgErroreCampoObbligatorio = "Campo obbligatorio";
                string errorMessage = null;

                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                return errorMessage;
            }
        }
    }
}
