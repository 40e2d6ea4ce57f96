/*
 * Holds one fee row for a unit, keyed by unit, year, month and fee type, with an amount and an
 * optional installment number. Each setter raises change notification. The IDataErrorInfo indexer
 * treats 0 as missing for five fields, including the amount, and resets the inherited IsValid flag
 * before re-checking all of them on each call. Quota and Descrizione sit outside validation.
 */
using System.ComponentModel;

namespace Condomini.Model
{
    /// <summary>
    /// A fee charged to a unit for a given month and year, with bridator amount and optional installment
    /// number.
    /// </summary>
    public class Condominiquotecondomini : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                base.OnPropertyChanged("Id");
            }
        }

        private int idcondomino;
        public int IdCondomino
        {
            get { return this.idcondomino; }
            set
            {
                this.idcondomino = value;
                base.OnPropertyChanged("IdCondomino");
            }
        }

        private int anno;
        [Libreria.CifreIntere(4)]
        public int Anno
        {
            get { return this.anno; }
            set
            {
                this.anno = value;
                base.OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// Only a non-zero check applies in this class. The indexer has no 1–12 range test, so 13
        /// would pass it.
        /// </summary>
        private int mese;
        [Libreria.CifreIntere(2)]
        public int Mese
        {
            get { return this.mese; }
            set
            {
                this.mese = value;
                base.OnPropertyChanged("Mese");
            }
        }

        private int idquota;
        public int IdQuota
        {
            get { return this.idquota; }
            set
            {
                this.idquota = value;
                base.OnPropertyChanged("IdQuota");
            }
        }

        /// <summary>
        /// Non-nullable, and the indexer rejects 0. A row with a zero amount is therefore never
        /// valid.
        /// </summary>
        private decimal importo;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal Importo
        {
            get { return this.importo; }
            set
            {
                this.importo = value;
                base.OnPropertyChanged("Importo");
            }
        }

        /// <summary>
        /// Nullable and unvalidated, so a row with no installment number is still valid.
        /// </summary>
        private int? rata;
        public int? Rata
        {
            get { return this.rata; }
            set
            {
                this.rata = value;
                base.OnPropertyChanged("Rata");
            }
        }

        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// All five checks run on every call. Example: Mese = 0 and Importo = 0 with the other
        /// fields set: "Mese" and "Importo" each return "Campo obbligatorio", "Anno" returns null,
        /// and IsValid is false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                base.IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                if (IdCondomino == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdCondomino") result = msg;
                }

                if (Anno == 0)
                {
                    base.IsValid = false;
                    if (columnName == "Anno") result = msg;
                }

                if (Mese == 0)
                {
                    base.IsValid = false;
                    if (columnName == "Mese") result = msg;
                }

                if (IdQuota == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdQuota") result = msg;
                }

                if (Importo == 0)
                {
                    base.IsValid = false;
                    if (columnName == "Importo") result = msg;
                }


                return result;
            }
        }


        #endregion IDataErrorInfo

        /// <summary>
        /// An int separate from IdQuota. Nothing in this class keeps the two in step, and the
        /// indexer ignores both this property and Descrizione.
        /// </summary>
        private int quota;
        public int Quota
        {
            get { return this.quota; }
            set
            {
                this.quota = value;
                base.OnPropertyChanged("Quota");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return this.descrizione; }
            set
            {
                this.descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        }
    }
}
