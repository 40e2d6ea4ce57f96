/*
 * Holds an expense-sharing table with its per-stairwell shares. The constructor creates that list.
 * Each setter raises change notification. The IDataErrorInfo indexer checks four scalar fields,
 * treating 0 or an empty string as missing, and re-derives the inherited IsValid flag from all of
 * them on each call. The list itself takes no part in validation.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Condomini.Model
{
    /// <summary>
    /// An expense-sharing table: a code of at most 3 characters, a total in thousandths and bridator
    /// per-stairwell shares.
    /// </summary>
    public class Condominitabelle : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// The list starts empty rather than null, so items can be added straight away. Replacing
        /// it through the setter raises notification; adding items does not.
        /// </summary>
        public Condominitabelle() : base()
        {
            ListaScale = new ObservableCollection<Condominitabellescale>();
        }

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

        private short idazienda;
        public short IdAzienda
        {
            get { return this.idazienda; }
            set
            {
                this.idazienda = value;
                base.OnPropertyChanged("IdAzienda");
            }
        }

        private string codice;
        [Libreria.LunghezzaMax(3)]
        public string Codice
        {
            get { return this.codice; }
            set
            {
                this.codice = value;
                base.OnPropertyChanged("Codice");
            }
        }


        private string descrizione;
        [Libreria.LunghezzaMax(30)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set
            {
                this.descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Non-nullable, and the indexer rejects 0, so a table must declare a non-zero total to be
        /// valid.
        /// </summary>
        private decimal totalemillesimi;
        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(3)]
        public decimal TotaleMillesimi
        {
            get { return this.totalemillesimi; }
            set
            {
                this.totalemillesimi = value;
                base.OnPropertyChanged("TotaleMillesimi");
            }
        }

        /// <summary>
        /// Nullable and unvalidated, so a table can exist without a linked fee.
        /// </summary>
        private int? idquotariparto;
        public int? IdQuotaRiparto
        {
            get { return this.idquotariparto; }
            set
            {
                this.idquotariparto = value;
                base.OnPropertyChanged("IdQuotaRiparto");
            }
        }

        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Four checks run on every call, each able to clear IsValid. Example: Codice = "A" and
        /// TotaleMillesimi = 0: "TotaleMillesimi" returns "Campo obbligatorio", "Codice" returns
        /// null, and IsValid is false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                base.IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                if (IdAzienda == 0)
                {
                    base.IsValid = false;
                    if (columnName == "IdAzienda") result = msg;
                }

                if (string.IsNullOrEmpty(Codice))
                {
                    base.IsValid = false;
                    if (columnName == "Codice") result = msg;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    base.IsValid = false;
                    if (columnName == "Descrizione") result = msg;
                }

                if (TotaleMillesimi == 0)
                {
                    base.IsValid = false;
                    if (columnName == "TotaleMillesimi") result = msg;
                }

                return result;
            }
        }


        #endregion IDataErrorInfo

        private ObservableCollection<Condominitabellescale> listascale;
        public ObservableCollection<Condominitabellescale> ListaScale
        {
            get { return listascale; }
            set
            {
                this.listascale = value;
                base.OnPropertyChanged("ListaScale");
            }
        }


    }
}
