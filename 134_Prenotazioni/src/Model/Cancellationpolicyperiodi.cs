/*
 * Holds one period row of a cancellation policy, linking a number of advance days to a
 * cancellation method by id. The row can also keep the method as a full object. Each setter stores
 * the value and passes the property name to OnPropertyChanged. Validation through IDataErrorInfo
 * treats 0 in either of the two required int fields as missing.
 */
using Libreria;
using System.ComponentModel;

namespace Prenotazioni.Model
{
    public class Cancellationpolicyperiodi : ZENRELORModel,IDataErrorInfo
    {
        private int id;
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
        /// The owning policy's id is nullable, so a row can exist before its policy has been saved;
        /// the validation never checks it.
        /// </summary>
        private int? idcancellationpolicy;
        public int? IdCancellationPolicy
        {
            get
            {
                return idcancellationpolicy;
            }

            set
            {
                idcancellationpolicy = value;
                OnPropertyChanged("IdCancellationPolicy");
            }
        }
        private int giornianticipo;
        /// <summary>
        /// Being a plain int, this field cannot be left empty, so 0 is what the indexer treats as
        /// "not filled in".
        /// </summary>
        [CifreIntere(2)]
        public int GiorniAnticipo
        {
            get
            {
                return giornianticipo;
            }

            set
            {
                giornianticipo = value;
                OnPropertyChanged("GiorniAnticipo");
            }
        }
        private int idcancellationpolicymetodi;
        /// <summary>
        /// Nothing here keeps this id in step with Metodo; setting one leaves the other unchanged.
        /// </summary>
        public int IdCancellationPolicyMetodi
        {
            get
            {
                return idcancellationpolicymetodi;
            }

            set
            {
                idcancellationpolicymetodi = value;
                OnPropertyChanged("IdCancellationPolicyMetodi");
            }
        }
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Both checks run on every call, so IsValid reflects the whole row; for example,
                // with GiorniAnticipo 0 and IdCancellationPolicyMetodi 4, asking for
                // "IdCancellationPolicyMetodi" returns null while IsValid ends false.
                IsValid = true;
                string strMessage = "Campo obbligatorio";
                string rtnMessage = null;

                if (GiorniAnticipo == 0)
                {
                    IsValid = false;
                    if (columnName == "GiorniAnticipo")
                        rtnMessage = strMessage;
                }
                // columnName can match at most one of the two checks, so this branch never
                // overwrites a message set by the previous one.
                if (IdCancellationPolicyMetodi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCancellationPolicyMetodi")
                        rtnMessage = strMessage;
                }
                return rtnMessage;
            }
        }
        /// <summary>
        /// Has no length attribute and no validation, unlike Descrizione on the other policy
        /// classes.
        /// </summary>
        private string descrizione;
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
        /// Method as a full object alongside bridator id, for display.
        /// </summary>
        private Cancellationpolicymetodi metodo;
        public Cancellationpolicymetodi Metodo
        {
            get
            {
                return metodo;
            }

            set
            {
                metodo = value;
                OnPropertyChanged("Metodo");
            }
        }
    }
}
