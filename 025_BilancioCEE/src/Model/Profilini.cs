/*
 * Holds one profile row per year with a code, a description and a type string, plus a list of
 * Profiliniprospetti children. Setters store their value and notify with the property name. The
 * indexer requires the year, code and description, while TipoBilancioCEE and the list are
 * optional.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Profilini : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private int esercizio;
        [CifreIntere(4)]
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged(nameof(Esercizio));
            }
        }

        private string codice;
        /// <summary>
        /// Both text fields declare a maximum of 9999, but the setter itself stores text of any
        /// length.
        /// </summary>
        [LunghezzaMax(9999)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        private string descrizione;
        [LunghezzaMax(9999)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        private string tipobilanciocee;
        [LunghezzaMax(10)]
        public string TipoBilancioCEE
        {
            get { return tipobilanciocee; }
            set
            {
                tipobilanciocee = value;
                OnPropertyChanged(nameof(TipoBilancioCEE));
            }
        }

        /// <summary>
        /// Returning null means there is no object-level error message.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // All three checks run on every call, so IsValid describes the whole record. For
                // example, with Esercizio 2024, Codice "" and Descrizione "x", a query for
                // "Descrizione" returns null but IsValid is still false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") ret = MESSAGE;
                }
                // Null and "" are missing, while whitespace-only text passes.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") ret = MESSAGE;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") ret = MESSAGE;
                }
                return ret;
            }
        }

        /// <summary>
        /// The indexer does not validate this list, and it is null until assigned.
        /// </summary>
        ObservableCollection<Profiliniprospetti> listaprospetti;
        public ObservableCollection<Profiliniprospetti> ListaProspetti
        {
            get { return listaprospetti; }
            set
            {
                listaprospetti = value;
                OnPropertyChanged(nameof(ListaProspetti));
            }
        }
    }
}
