/*
 * Holds one year of figures for a unit: expenses, bills issued and paid, the unpaid amount and
 * notes. Each setter raises change notification. The IDataErrorInfo indexer requires only the unit
 * id and the year. It treats 0 as missing for both, and it resets the inherited IsValid flag on
 * each call before re-checking both fields.
 */
using System.ComponentModel;

namespace Condomini.Model
{
    public class Condominidatiannuali : Libreria.ZENRELORModel, IDataErrorInfo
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

        /// <summary>
        /// Id of the owning unit record. The indexer rejects 0 here, so a row must be linked before
        /// it counts as valid.
        /// </summary>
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
        /// This and the other amounts below are nullable and never validated. A blank amount stays
        /// distinct from 0 and does not affect IsValid.
        /// </summary>
        private decimal? spese;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Spese
        {
            get { return this.spese; }
            set
            {
                this.spese = value;
                base.OnPropertyChanged("Spese");
            }
        }

        private decimal? bolletteemesse;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? BolletteEmesse
        {
            get { return this.bolletteemesse; }
            set
            {
                this.bolletteemesse = value;
                base.OnPropertyChanged("BolletteEmesse");
            }
        }

        private decimal? insoluto;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Insoluto
        {
            get { return this.insoluto; }
            set
            {
                this.insoluto = value;
                base.OnPropertyChanged("Insoluto");
            }
        }

        private decimal? bollettepagate;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? BollettePagate
        {
            get { return this.bollettepagate; }
            set
            {
                this.bollettepagate = value;
                base.OnPropertyChanged("BollettePagate");
            }
        }

        private string annotazioni;
        [Libreria.LunghezzaMax(999)]
        public string Annotazioni
        {
            get { return this.annotazioni; }
            set
            {
                this.annotazioni = value;
                base.OnPropertyChanged("Annotazioni");
            }
        }

        #region IDataErrorInfo

        /// <summary>
        /// Always null; messages come only per column from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Both checks run on every call, so IsValid ends up false whenever either field is 0,
        /// whichever column was requested. Example: IdCondomino = 7 and Anno = 0: asking for "Anno"
        /// returns "Campo obbligatorio", asking for "IdCondomino" returns null, and IsValid is
        /// false after both calls.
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

                return result;
            }
        }


        #endregion IDataErrorInfo
    }
}
