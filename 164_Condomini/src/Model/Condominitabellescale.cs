/*
 * Holds one stairwell's share within a sharing table, with the stairwell's text code and
 * description alongside. The IDataErrorInfo indexer requires non-zero table id, stairwell id and
 * thousandths, and it recomputes the inherited IsValid flag on each call. The other setters raise
 * change notification, but the Scala and Descrizione setters only store the value.
 */
using System.ComponentModel;

namespace Condomini.Model
{
    public class Condominitabellescale : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                this.id = value;
                base.OnPropertyChanged("Id");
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
        /// The setter raises no notification, so a binding shows a changed value only when it reads
        /// the property again. The same holds for Descrizione.
        /// </summary>
        private string scala;
        public string Scala
        {
            get { return this.scala; }
            set
            {
                this.scala = value;
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return this.descrizione; }
            set
            {
                this.descrizione = value;
            }
        }

        private int idscala;
        public int IdScala
        {
            get { return this.idscala; }
            set
            {
                this.idscala = value;
                base.OnPropertyChanged("IdScala");
            }
        }

        /// <summary>
        /// Non-nullable, and the indexer rejects 0, so a zero share makes the row invalid.
        /// </summary>
        private decimal millesimi;
        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(3)]
        public decimal Millesimi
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
        /// IsValid ends up false if any of the three fields is 0, whichever column was asked. The
        /// message goes only to the requested failing column; Scala and Descrizione always get
        /// null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                base.IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                if (IdTabella == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdTabella") result = msg;
                }

                if (IdScala == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdScala") result = msg;
                }

                if (Millesimi == 0)
                {
                    base.IsValid = false;
                    if (columnName == "Millesimi") result = msg;
                }

                return result;
            }
        }


        #endregion IDataErrorInfo
    }
}
