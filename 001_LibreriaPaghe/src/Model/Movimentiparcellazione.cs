/*
 * Models one billable line: a service charged to a client of a company on a date, with an integer
 * quantity, a nullable unit value, and an optional technician, parcel id and VAT code. Every
 * setter stores its value and raises change notification through the inherited OnPropertyChanged
 * so bound views refresh. Quantita and Valore also announce the derived Totale, which is
 * recomputed on each read. The IDataErrorInfo indexer checks the mandatory fields on each call and
 * keeps the inherited IsValid flag in step with the whole record.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace LibreriaPaghe.Model
{
    public class Movimentiparcellazione : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private short idazienda;
        private int idservizio;
        /// <summary>
        /// Nullable and never checked by the validator, so a line may have no technician.
        /// </summary>
        private System.Nullable<int> idtecnico;
        private int quantita;
        private System.Nullable<decimal> valore;
        private short idcliente;
        private System.DateTime data;
        /// <summary>
        /// Nullable and not required by the validator, so a line can exist with no parcel id.
        /// </summary>
        private System.Nullable<int> idparcella;
        private bool swmanuale;
        private string descrizione;
        private bool swnuovoservizio;
        private string codiceiva;
        private string tiposervizioparcellazione;

        public int Id {
            get { return this.id; }
            set {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        public short IdAzienda {
            get { return this.idazienda; }
            set {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }

        public int IdServizio {
            get { return this.idservizio; }
            set {
                var oldid = this.idservizio;
                this.idservizio = value;
                if (this.idservizio == oldid)
                    this.swNuovoServizio = true;
                else
                    this.swNuovoServizio = false;
                this.OnPropertyChanged("IdServizio");
            }
        }

        public System.Nullable<int> IdTecnico {
            get { return this.idtecnico; }
            set {
                this.idtecnico = value;
                this.OnPropertyChanged("IdTecnico");
            }
        }

        /// <summary>
        /// Also raises Totale because Totale is computed from Quantita and has no setter of bridator
        /// own.
        /// </summary>
        public int Quantita {
            get { return this.quantita; }
            set {
                this.quantita = value;
                this.OnPropertyChanged("Quantita");
                this.OnPropertyChanged("Totale");
            }
        }

        /// <summary>
        /// The attributes declare at most 6 integer and 2 decimal digits. A null value is allowed
        /// and makes Totale null as well.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> Valore
        {
            get { return this.valore; }
            set {
                this.valore = value;
                this.OnPropertyChanged("Valore");
                this.OnPropertyChanged("Totale");
            }
        }

        public short IdCliente {
            get { return this.idcliente; }
            set {
                this.idcliente = value;
                this.OnPropertyChanged("IdCliente");
            }
        }

        public System.DateTime Data {
            get { return this.data; }
            set {
                this.data = value;
                this.OnPropertyChanged("Data");
            }
        }

        /// <summary>
        /// There is no backing field, so Totale cannot go stale; the setters of its two inputs
        /// announce it instead.
        /// </summary>
        public Nullable<decimal> Totale {
            get {
                // This is a lifted nullable multiplication. Valore 12.50 with Quantita 3 gives
                // 37.50. A null Valore gives null whatever the quantity. Quantita is an int, so
                // the conversion to decimal loses nothing.
                var result = valore * Convert.ToDecimal(quantita);
                return result;
            }

        }

        public Nullable<int> IdParcella {
            get { return this.idparcella; }
            set {
                this.idparcella = value;
                this.OnPropertyChanged("IdParcella");
            }
        }

        public bool swManuale {
            get { return this.swmanuale; }
            set {
                this.swmanuale = value;
                this.OnPropertyChanged("swManuale");
            }
        }

        public string Descrizione {
            get { return this.descrizione; }
            set {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        public bool swNuovoServizio {
            get { return this.swnuovoservizio; }
            set {
                this.swnuovoservizio = value;
                this.OnPropertyChanged("swNuovoServizio");
            }
        }

        public string CodiceIva {
            get { return this.codiceiva; }
            set {
                this.codiceiva = value;
                this.OnPropertyChanged("CodiceIva");
            }
        }

        public string TipoServizioParcellazione {
            get { return this.tiposervizioparcellazione; }
            set {
                this.tiposervizioparcellazione = value;
                this.OnPropertyChanged("TipoServizioParcellazione");
            }
        }

        #region IDataErrorInfo
        /// <summary>
        /// Null means there is no record-level message; every message comes per field from the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is set to true first, and any failing check clears it, so after any call
                // it reflects all five required fields, not just columnName. For example, asking
                // for "Data" with a valid date but Quantita 0 returns null yet leaves IsValid
                // false.
                IsValid = true;
                const string messaggio = "Campo obbligatorio";

                string result = null;

                // Zero counts as missing for the ids and for Quantita. A quantity of 0 is
                // rejected, while negative quantities pass.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        result = messaggio;
                }
                if (IdServizio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizio")
                        result = messaggio;
                }
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        result = messaggio;
                }
                if (IdCliente == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCliente")
                        result = messaggio;
                }
                // DateTime.MinValue is the default of the non-nullable field, so a Data that was
                // never set is reported as missing.
                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data")
                        result = messaggio;
                }


                return result;
            }
        }
        #endregion
    }
}
