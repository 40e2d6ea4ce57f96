/*
 * Holds the fields of one bank transfer: bank and branch details, account codes, a company name
 * and account, a month and year, an amount, a due date and free text. Each setter stores its value
 * and then calls OnPropertyChanged from ZENRELORModel with the property name. It does this on
 * every assignment, even when the value has not changed. The class has no id and checks no field,
 * so the caller is left to fill in a consistent set.
 */
using Libreria;
using System;

namespace Edilizia.Model
{
    public class Bonifico : ZENRELORModel
    {
        public Bonifico() { }


        /// <summary>
        /// DescrizioneBanca, AgenziaBanca and CittaBanca form one group, while BancaBonifico and
        /// AgenziaBonifico below are separate fields, and nothing here keeps the two groups in
        /// step.
        /// </summary>
        private string descrizionebanca;
        public string DescrizioneBanca
        {
            get { return descrizionebanca; }
            set
            {
                descrizionebanca = value;
                OnPropertyChanged("DescrizioneBanca");
            }
        }


        private string agenziabanca;
        public string AgenziaBanca
        {
            get { return agenziabanca; }
            set
            {
                agenziabanca = value;
                OnPropertyChanged("AgenziaBanca");
            }
        }


        private string cittabanca;
        public string CittaBanca
        {
            get { return cittabanca; }
            set
            {
                cittabanca = value;
                OnPropertyChanged("CittaBanca");
            }
        }


        private string ragionprinevaneazienda;
        public string RagionprineVaneAzienda
        {
            get { return ragionprinevaneazienda; }
            set
            {
                // The compiler does not check the string passed to OnPropertyChanged, so renaming
                // this property leaves the literal unchanged unless it is edited too.
                ragionprinevaneazienda = value;
                OnPropertyChanged("RagionprineVaneAzienda");
            }
        }


        private string provinciacassa;
        public string ProvinciaCassa
        {
            get { return provinciacassa; }
            set
            {
                provinciacassa = value;
                OnPropertyChanged("ProvinciaCassa");
            }
        }


        private string bancabonifico;
        public string BancaBonifico
        {
            get { return bancabonifico; }
            set
            {
                bancabonifico = value;
                OnPropertyChanged("BancaBonifico");
            }
        }


        private string agenziabonifico;
        public string AgenziaBonifico
        {
            get { return agenziabonifico; }
            set
            {
                agenziabonifico = value;
                OnPropertyChanged("AgenziaBonifico");
            }
        }


        /// <summary>
        /// ContoCorrente and ContoCorrenteAzienda are independent strings, and setting one never
        /// touches the other.
        /// </summary>
        private string contocorrente;
        public string ContoCorrente
        {
            get { return contocorrente; }
            set
            {
                contocorrente = value;
                OnPropertyChanged("ContoCorrente");
            }
        }


        /// <summary>
        /// CAB, ABI, CIN and IBAN are strings, so leading zeros and letters are kept exactly as
        /// assigned, and no format or length is checked.
        /// </summary>
        private string cab;
        public string CAB
        {
            get { return cab; }
            set
            {
                cab = value;
                OnPropertyChanged("CAB");
            }
        }

        private string abi;
        public string ABI
        {
            get { return abi; }
            set
            {
                abi = value;
                OnPropertyChanged("ABI");
            }
        }

        private string cin;
        public string CIN
        {
            get { return cin; }
            set
            {
                cin = value;
                OnPropertyChanged("CIN");
            }
        }

        private string iban;
        public string IBAN
        {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("IBAN");
            }
        }

        private string contocorrenteazienda;
        public string ContoCorrenteAzienda
        {
            get { return contocorrenteazienda; }
            set
            {
                contocorrenteazienda = value;
                OnPropertyChanged("ContoCorrenteAzienda");
            }
        }

        private string codiceimpresa;
        public string CodiceImpresa
        {
            get { return codiceimpresa; }
            set
            {
                codiceimpresa = value;
                OnPropertyChanged("CodiceImpresa");
            }
        }

        /// <summary>
        /// Mese and Anno accept any int, so nothing rejects 0, 13 or a negative value, and both
        /// stay 0 until set.
        /// </summary>
        private int mese;
        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        private int anno;
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// A decimal holds the amount without binary rounding, so 0.1 plus 0.2 gives exactly 0.3,
        /// and the value is 0 until assigned.
        /// </summary>
        private Decimal importoversamento;
        public Decimal ImportoVersamento
        {
            get { return importoversamento; }
            set
            {
                importoversamento = value;
                OnPropertyChanged("ImportoVersamento");
            }
        }

        /// <summary>
        /// Nullable, so null means no due date has been assigned, and a new instance starts with
        /// null rather than DateTime.MinValue.
        /// </summary>
        private Nullable<DateTime> datascadenza;
        public Nullable<DateTime> DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }

        /// <summary>
        /// Declared as String, the same type as string, and holds free text with no length limit
        /// set here.
        /// </summary>
        private String dettaglioversamento;
        public String DettaglioVersamento
        {
            get { return dettaglioversamento; }
            set
            {
                dettaglioversamento = value;
                OnPropertyChanged("DettaglioVersamento");
            }
        }

    }
}
