/*
 * Links a return line, named by IdVoceReddito, to optional accounting keys: a ledger card, a VAT
 * code, a customer or supplier type, an activity sector and a taxonomy entry. It also records the
 * operation type and amount type. Each setter stores its field and raises OnPropertyChanged with a
 * string literal of the property name. Through IDataErrorInfo, data binding asks the indexer about
 * one property at a time. On each call the indexer checks every required field and sets the
 * inherited IsValid for the whole object.
 */
using Libreria;
using System.ComponentModel;
using System.Xml.Serialization;


namespace DichiarazioneRedditi.Model
{
    public class Raccordoredditi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idvocereddito;
        private int? idschedacontabile;
        private string codiceiva;
        private string tipoclifor;
        private short? idsettoreattivita;
        private int? idtassonomiabilanci;
        private string tipooperazione;
        private string tipoimportopianoconti;
        private string sottoconto;
        private string attivita;
        private string bilanciocee;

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

        // Foreign key
        public int IdVoceReddito
        {
            get
            {
                return idvocereddito;
            }
            set
            {
                idvocereddito = value;
                OnPropertyChanged("IdVoceReddito");
            }
        }

        public int? IdSchedaContabile
        {
            get
            {
                return idschedacontabile;
            }
            set
            {
                idschedacontabile = value;
                OnPropertyChanged("IdSchedaContabile");
            }
        }

        /// <summary>
        /// The argument 10 is only attribute metadata here; the setter itself stores a string of
        /// any length.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get
            {
                return codiceiva;
            }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        [LunghezzaMax(1)]
        public string TipoClifor // C-Cliente, F-Fornitore, G-contabilità generale, N-nessuno
        {
            get
            {
                return tipoclifor;
            }
            set
            {
                tipoclifor = value;
                OnPropertyChanged("TipoClifor");
            }
        }

        /// <summary>
        /// Short, like Settoriattivita.Id; null leaves the row without an activity sector.
        /// </summary>
        public short? IdSettoreAttivita
        {
            get
            {
                return idsettoreattivita;
            }
            set
            {
                idsettoreattivita = value;
                OnPropertyChanged("IdSettoreAttivita");
            }
        }

        /// <summary>
        /// Int, like Tassonomiabilanci.Id.
        /// </summary>
        public int? IdTassonomiaBilanci
        {
            get
            {
                return idtassonomiabilanci;
            }
            set
            {
                idtassonomiabilanci = value;
                OnPropertyChanged("IdTassonomiaBilanci");
            }
        }


        [LunghezzaMax(2)]
        public string TipoOperazione
        {
            get
            {
                return tipooperazione;
            }
            set
            {
                tipooperazione = value;
                OnPropertyChanged("TipoOperazione");
            }
        }

        [LunghezzaMax(2)]
        public string TipoImportoPianoconti
        {
            get
            {
                return tipoimportopianoconti;
            }
            set
            {
                tipoimportopianoconti = value;
                OnPropertyChanged("TipoImportoPianoconti");
            }
        }

        /// <summary>
        /// Always null, so binding sees no object-level error; every message comes from the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Returns "Campo obbligatorio" only for the asked column, and only when that field is
        /// missing; otherwise it returns null. Example: with IdVoceReddito 0, TipoOperazione "A"
        /// and TipoImportoPianoconti empty, asking for "TipoOperazione" returns null. IsValid still
        /// ends false, because the other two checks run anyway.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset before the checks, so it reflects only the latest call. That
                // call runs every check whatever column is asked.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string strRit = null;

                // 0 is the int default, so a new row with no line set fails here.
                if (IdVoceReddito == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdVoceReddito))
                    {
                        strRit = messaggio;
                    }
                }

                // Both null and "" count as missing; a string made only of spaces passes.
                if (string.IsNullOrEmpty(TipoOperazione))
                {
                    IsValid = false;
                    if (columnName == nameof(TipoOperazione))
                    {
                        strRit = messaggio;
                    }
                }

                if (string.IsNullOrEmpty(TipoImportoPianoconti))
                {
                    IsValid = false;
                    if (columnName == nameof(TipoImportoPianoconti))
                    {
                        strRit = messaggio;
                    }
                }
                return strRit;
            }
        }

        /// <summary>
        /// Sottoconto, Attivita and BilancioCee carry no length attribute, and the indexer never
        /// checks them.
        /// </summary>
        public string Sottoconto
        {
            get
            {
                return sottoconto;
            }
            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        public string Attivita
        {
            get
            {
                return attivita;
            }
            set
            {
                attivita = value;
                OnPropertyChanged("Attivita");
            }
        }

        public string BilancioCee
        {
            get
            {
                return bilanciocee;
            }
            set
            {
                bilanciocee = value;
                OnPropertyChanged("BilancioCee");
            }
        }
	}
}
