/*
 * Holds one entry tied to IdAziendaAttivita and IdClifor, with a Tipo string, document date and
 * number, a description, an amount and an optional IdCassa, plus a Clifor object and a
 * TipoPagamento value. Through IDataErrorInfo, each indexer call rechecks the five required fields
 * and sets the inherited IsValid for the whole object. It returns a message only when the failing
 * field is the one asked about. Validation never reads the Clifor or TipoPagamento properties.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Conto.Model
{
    public class Partite : ZENRELORModel, IDataErrorInfo
    {
        public Partite() : base()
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

        /// <summary>
        /// IdAziendaAttivita is a short, so validation treats 0 as missing while negative values
        /// pass.
        /// </summary>
        short idaziendaattivita;
        public short IdAziendaAttivita
        {
            get { return idaziendaattivita; }
            set
            {
                idaziendaattivita = value;
                OnPropertyChanged("IdAziendaAttivita");
            }
        }

        int idclifor;
        public int IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }

        string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// DataDocumento is a non-nullable DateTime, so an unset date is DateTime.MinValue, which
        /// is what the indexer tests for.
        /// </summary>
        DateTime datadocumento;
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set
            {
                this.datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        string numerodocumento;
        [LunghezzaMax(20)]
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        decimal importo;
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        /// <summary>
        /// IdCassa is optional: it is nullable and the indexer never checks it.
        /// </summary>
        int? idcassa;
        public int? IdCassa
        {
            get { return idcassa; }
            set
            {
                idcassa = value;
                OnPropertyChanged("IdCassa");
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
                // IsValid is reset on each call and then cleared by any failing check, whatever
                // columnName is. After this["Descrizione"], which has no check of its own, IsValid
                // still reflects all five required fields.
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";
                string msgReturn = null;

                if (IdAziendaAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziendaAttivita")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                if (IdClifor == 0)
                {
                    IsValid = false;
                    if (columnName == "IdClifor")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                // Null or empty fails, but a string of spaces passes.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                if (DataDocumento == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataDocumento")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                // Only exactly 0 fails; a negative amount such as -10.50 passes.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo")
                    {
                        msgReturn = msgCampoObbligatorio;
                    }
                }

                return msgReturn;
            }
        }
        /// <summary>
        /// Clifor and IdClifor are not linked: assigning a Clifor whose Id is 7 leaves IdClifor at
        /// 0, so the entry stays invalid until IdClifor is set too.
        /// </summary>
        Clifor clifor;
        public Clifor Clifor
        {
            get { return clifor; }
            set
            {
                clifor = value;
                OnPropertyChanged("Clifor");
            }
        }
        /// <summary>
        /// TipoPagamento is typed object, so any value or null is accepted, and readers must cast
        /// it themselves.
        /// </summary>
        object tipopagamento;
        public object TipoPagamento
        {
            get { return tipopagamento; }
            set
            {
                tipopagamento = value;
                OnPropertyChanged("TipoPagamento");
            }
        }
    }
}
