/*
 * Holds a Descrizione plus optional TipoCBI, swCoordinteCedolino, SottocontoContabile, swContanti
 * and PagamentoRegistratoreCassa values. Its IDataErrorInfo indexer checks only Descrizione, so
 * every other field may stay null.
 */
using Libreria;
using System.ComponentModel;

namespace Conto.Model
{
    public class Tipiincassi : ZENRELORModel, IDataErrorInfo
    {
        public Tipiincassi() : base()
        {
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

        string descrizione;
        [LunghezzaMax(40)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                this.descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// TipoCBI is a byte?, so it is null when unset and otherwise lies between 0 and 255.
        /// </summary>
        byte? tipocbi;
        public byte? TipoCBI
        {
            get { return tipocbi; }
            set
            {
                tipocbi = value;
                OnPropertyChanged("TipoCBI");
            }
        }

        /// <summary>
        /// The notification name repeats the property's spelling swCoordinteCedolino exactly; the
        /// string must change together with the property name.
        /// </summary>
        bool? swcoordintecedolino;
        public bool? swCoordinteCedolino
        {
            get { return swcoordintecedolino; }
            set
            {
                swcoordintecedolino = value;
                OnPropertyChanged("swCoordinteCedolino");
            }
        }

        int? sottocontocontabile;
        public int? SottocontoContabile
        {
            get { return this.sottocontocontabile; }
            set
            {
                sottocontocontabile = value;
                OnPropertyChanged("SottocontoContabile");
            }
        }

        /// <summary>
        /// swContanti has three states like the other sw flag, so a check such as == true treats
        /// null as false.
        /// </summary>
        bool? swcontanti;
        public bool? swContanti
        {
            get { return swcontanti; }
            set
            {
                swcontanti = value;
                OnPropertyChanged("swContanti");
            }
        }

        int? pagamentoregistratorecassa;
        public int? PagamentoRegistratoreCassa
        {
            get { return pagamentoregistratorecassa; }
            set
            {
                pagamentoregistratorecassa = value;
                OnPropertyChanged("PagamentoRegistratoreCassa");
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
                // IsValid is reset here and cleared only by the Descrizione check, so it turns
                // false after any indexer call while Descrizione is null or empty, whichever
                // column is asked.
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";
                string msgReturn = null;

                // A description of only spaces passes this check.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }


                return msgReturn;
            }
        }
    }
}
