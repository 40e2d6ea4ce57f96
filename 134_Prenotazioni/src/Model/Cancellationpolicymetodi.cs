/*
 * Holds one cancellation method as a bindable record. It has an advance type code, a
 * non-refundable flag, four nullable whole-number fields for advance and penalty percentages and
 * nights, and an arrival-day penalty flag. Each setter stores the value and passes the property
 * name to OnPropertyChanged. Completeness is reported through IDataErrorInfo, and only Descrizione
 * is required, so every numeric field may stay null.
 */
using Libreria;
using System.ComponentModel;

namespace Prenotazioni.Model
{
    public class Cancellationpolicymetodi : ZENRELORModel,IDataErrorInfo
    {
        /// <summary>
        /// Id is a non-nullable int, unlike the nullable Id on Cancellationpolicy, so a new method
        /// starts at 0 rather than null.
        /// </summary>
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
        private string descrizione;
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
        private string tipoanticipo;
        /// <summary>
        /// A one-character limit is declared only by the attribute; the setter accepts any string,
        /// including null or longer text.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoAnticipo
        {
            get
            {
                return tipoanticipo;
            }

            set
            {
                tipoanticipo = value;
                OnPropertyChanged("TipoAnticipo");
            }
        }
        private bool? swnonrimborsabile;
        /// <summary>
        /// Nullable, so "not set" stays separate from false; the validation below never looks at
        /// it.
        /// </summary>
        public bool? swNonRimborsabile
        {
            get
            {
                return swnonrimborsabile;
            }

            set
            {
                swnonrimborsabile = value;
                OnPropertyChanged("swNonRimborsabile");
            }
        }
        private int? percentualeanticipo;
        /// <summary>
        /// CifreIntere(3) is the only limit on the digits here; the setter itself stores any int,
        /// including negative values or values with more digits.
        /// </summary>
        [CifreIntere(3)]
        public int? PercentualeAnticipo
        {
            get
            {
                return percentualeanticipo;
            }

            set
            {
                percentualeanticipo = value;
                OnPropertyChanged("PercentualeAnticipo");
            }
        }
        private int? nottianticipo;
        [CifreIntere(3)]
        public int? NottiAnticipo
        {
            get
            {
                return nottianticipo;
            }

            set
            {
                nottianticipo = value;
                OnPropertyChanged("NottiAnticipo");
            }
        }
        private int? percentualepenale;
        [CifreIntere(3)]
        public int? PercentualePenale
        {
            get
            {
                return percentualepenale;
            }

            set
            {
                percentualepenale = value;
                OnPropertyChanged("PercentualePenale");
            }
        }
        private int? nottipenale;
        [CifreIntere(3)]
        public int? NottiPenale
        {
            get
            {
                return nottipenale;
            }

            set
            {
                nottipenale = value;
                OnPropertyChanged("NottiPenale");
            }
        }
        private bool? swpenalegiornoarrivo;
        /// <summary>
        /// Nullable like the other flags; null, false and true are three separate states for
        /// callers to handle.
        /// </summary>
        public bool? swPenaleGiornoArrivo
        {
            get
            {
                return swpenalegiornoarrivo;
            }

            set
            {
                swpenalegiornoarrivo = value;
                OnPropertyChanged("swPenaleGiornoArrivo");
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
                // IsValid is recomputed from Descrizione alone on every call; asking for any other
                // column always returns null, even when Descrizione is empty and IsValid ends
                // false.
                IsValid = true;
                string strMessage = "Campo obbligatorio";
                string rtnMessage = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        rtnMessage = strMessage;
                }

                return rtnMessage;
            }
        }
    }
}
