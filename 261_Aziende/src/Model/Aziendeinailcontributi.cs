/*
 * Models one contribution line under a position, referenced both by IdInailPosizioni and by the
 * InailPosizioni object. It holds codes, a rate and several optional amounts as nullable decimals.
 * It implements IDataErrorInfo, but its indexer sets IsValid to true and returns null on every
 * call. No column is ever reported, and the record reads as valid after any query.
 */
using Libreria;
using System.ComponentModel;
using System.Runtime.CompilerServices;


namespace Aziende.Model
{
    public class Aziendeinailcontributi : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {

        private int id = default(int);
        /// <summary>
        /// Id
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idinailposizioni = default(int);
        /// <summary>
        /// IdInailPosizioni
        /// </summary>
        public int IdInailPosizioni
        {
            // IdInailPosizioni and InailPosizioni are stored independently. Setting one never
            // updates the other.
            get { return idinailposizioni; }
            set { idinailposizioni = value; OnPropertyChanged("IdInailPosizioni"); }
        }

        private Aziendeinailposizioni inailposizioni = null;
        /// <summary>
        /// InailPosizioni
        /// </summary>
        public Aziendeinailposizioni InailPosizioni
        {
            get { return inailposizioni; }
            set { inailposizioni = value; OnPropertyChanged("InailPosizioni"); }
        }

        private string sigla = default(string);
        /// <summary>
        /// Sigla
        /// </summary>
        [LunghezzaMax(5)]
        public string Sigla
        {
            // Sigla and Descrizione are both tagged LunghezzaMax(5). Their setters store any
            // string without trimming.
            get { return sigla; }
            set { sigla = value; OnPropertyChanged("Sigla"); }
        }

        private string descrizione = default(string);
        /// <summary>
        /// Descrizione
        /// </summary>
        [LunghezzaMax(5)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private int? codicef24 = default(int?);
        /// <summary>
        /// CodiceF24
        /// </summary>
        [CifreIntere(6)]
        public int? CodiceF24
        {
            // CodiceF24 is a nullable int tagged CifreIntere(6). Null means not set.
            get { return codicef24; }
            set { codicef24 = value; OnPropertyChanged("CodiceF24"); }
        }

        private int? formaesazione = default(int?);
        /// <summary>
        /// FormaEsazione
        /// </summary>
        [CifreIntere(3)]
        public int? FormaEsazione
        {
            get { return formaesazione; }
            set { formaesazione = value; OnPropertyChanged("FormaEsazione"); }
        }

        private decimal? aliquota = default(decimal?);
        /// <summary>
        /// Aliquota
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Aliquota
        {
            // Aliquota is tagged with 2 integer and 2 decimal digits. Being nullable, it can be
            // null, which is distinct from a rate of 0.
            get { return aliquota; }
            set { aliquota = value; OnPropertyChanged("Aliquota"); }
        }

        private decimal? importominimo = default(decimal?);
        /// <summary>
        /// ImportoMinimo
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoMinimo
        {
            // No code here checks that ImportoMinimo does not exceed ImportoMassimo. A minimum of
            // 500 with a maximum of 100 is stored as given.
            get { return importominimo; }
            set { importominimo = value; OnPropertyChanged("ImportoMinimo"); }
        }

        private decimal? importomassimo = default(decimal?);
        /// <summary>
        /// ImportoMassimo
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoMassimo
        {
            get { return importomassimo; }
            set { importomassimo = value; OnPropertyChanged("ImportoMassimo"); }
        }

        private decimal? quotafissa = default(decimal?);
        /// <summary>
        /// QuotaFissa
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? QuotaFissa
        {
            // QuotaFissa and ImportoAnticipato each carry CifreIntere(5) and CifreDecimali(2), and
            // both may be null.
            get { return quotafissa; }
            set { quotafissa = value; OnPropertyChanged("QuotaFissa"); }
        }

        private decimal? importoanticipato = default(decimal?);
        /// <summary>
        /// ImportoAnticipato
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImportoAnticipato
        {
            get { return importoanticipato; }
            set { importoanticipato = value; OnPropertyChanged("ImportoAnticipato"); }
        }


        #region Test dei valori in ingresso

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Runs for every column name, unknown ones included, and leaves IsValid true.
                IsValid = true;

                string _mess = "Campo obbligatorio";

                string _risultato = null;


                // Always null, so bindings show no error for any field of this class.
                return _risultato;
            }
        }

        #endregion

        public Aziendeinailcontributi() : base()
        {
        }

    }
}
