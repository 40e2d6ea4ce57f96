/*
 * Holds a unit's thousandths for one sharing table, plus two text fields, Tabella and Descrizione.
 * Each setter raises change notification. The IDataErrorInfo indexer requires non-zero unit and
 * table ids and re-derives the inherited IsValid flag from both on each call.
 */
using System.ComponentModel;

namespace Condomini.Model
{
    public class Condominimillesimi : Libreria.ZENRELORModel, IDataErrorInfo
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

        private int idtabella;
        public int IdTabella
        {
            get { return this.idtabella; }
            set
            {
                this.idtabella = value;
                base.OnPropertyChanged("IdTabella");
            }
        }

        /// <summary>
        /// Nullable and not validated, so a row with no thousandths value still passes the indexer.
        /// </summary>
        private decimal? millesimi;
        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(3)]
        public decimal? Millesimi
        {
            get { return this.millesimi; }
            set
            {
                this.millesimi = value;
                base.OnPropertyChanged("Millesimi");
            }
        }

        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// IsValid is reset to true and then cleared by either failing id check, independent of
        /// columnName. The message is returned only when the requested column is the failing one;
        /// any other name gets null.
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

                if (IdTabella == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdTabella") result = msg;
                }

                return result;
            }
        }


        #endregion IDataErrorInfo

        /// <summary>
        /// Tabella and Descrizione take no part in validation, and nothing in this class fills them
        /// from IdTabella.
        /// </summary>
        private string tabella;
        public string Tabella
        {
            get { return this.tabella; }
            set
            {
                this.tabella = value;
                base.OnPropertyChanged("Tabella");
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
