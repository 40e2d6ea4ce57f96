/*
 * Holds one recipient of a memorandum, using the same store-then-notify setters as the parent
 * model. Its IDataErrorInfo indexer has no rules.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel;

namespace Libreria.Comunicazioni
{
    public class Memorandumdestinatari : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int? iddestinatario;
        private string indirizzoemail;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int? IdDestinatario
        {
            get { return iddestinatario; }
            set { iddestinatario = value; OnPropertyChanged("IdDestinatario"); }
        }

        [LunghezzaMax(100)]
        public string IndirizzoEmail
        {
            get { return indirizzoemail; }
            set { indirizzoemail = value; OnPropertyChanged("IndirizzoEmail"); }
        }

        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // This always sets IsValid to true and returns null for every column name, so any
                // recipient passes, even one with an empty IndirizzoEmail.
                IsValid = true;
                string result = "Campo obbligatorio";
                string msg = null;

                return msg;
            }
        }
    }
}
