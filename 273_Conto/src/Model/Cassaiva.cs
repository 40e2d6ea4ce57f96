/*
 * Holds one row linked to a Cassa through IdCassa, with a code, a taxable amount, an optional tax,
 * a swOmaggio flag and a Codiciiva object. Through IDataErrorInfo, each indexer call rechecks
 * IdCassa, CodiceIva and Imponibile. It sets the inherited IsValid for the whole object and
 * returns a message only for the column asked about.
 */
using Libreria;
using System.ComponentModel;

namespace Conto.Model
{
    public class Cassaiva : ZENRELORModel, IDataErrorInfo
    {
        public Cassaiva() : base()
        {
            // Because this goes through the setter, a new instance starts with false instead of
            // null and calls OnPropertyChanged during construction.
            swOmaggio = false;
        }

        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        int idcassa;
        public int IdCassa
        {
            get { return idcassa; }
            set
            {
                idcassa = value;
                OnPropertyChanged("IdCassa");
            }
        }

        string codiceiva;
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        decimal imponibile;
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Imponibile
        {
            get { return imponibile; }
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }
        }

        /// <summary>
        /// Imposta is not derived from Imponibile anywhere in this class and is not checked by the
        /// indexer, so it may stay null.
        /// </summary>
        decimal? imposta;
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imposta
        {
            get { return imposta; }
            set
            {
                imposta = value;
                OnPropertyChanged("Imposta");
            }
        }

        bool? swomaggio;
        public bool? swOmaggio
        {
            get { return swomaggio; }
            set
            {
                swomaggio = value;
                OnPropertyChanged("swOmaggio");
            }
        }

        /// <summary>
        /// Returning null means no object-level error is ever reported; every check goes through
        /// the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here and then cleared by any failing field, whatever columnName
                // is. Example: with IdCassa = 0 and CodiceIva = "A1", this["CodiceIva"] returns
                // null, yet IsValid ends false.
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";
                string msgReturn = null;

                if (IdCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCassa")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                // Only exactly 0 counts as missing; a negative amount passes.
                if (Imponibile == 0)
                {
                    IsValid = false;
                    if (columnName == "Imponibile")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                return msgReturn;
            }
        }
        /// <summary>
        /// Codiva is separate from CodiceIva: setting one does not update the other, and validation
        /// reads only the CodiceIva string.
        /// </summary>
        Codiciiva codiva;
        public Codiciiva Codiva
        {
            get { return codiva; }
            set
            {
                codiva = value;
                OnPropertyChanged("Codiva");
            }
        }
    }
}
