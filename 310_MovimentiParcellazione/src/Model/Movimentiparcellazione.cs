/*
 * Holds one billing movement of a company: service, technician, client, quantity, unit value and
 * date, plus the parcel it has been billed in. Setters raise change notification, and Quantita and
 * Valore also announce Totale so a bound total refreshes. Validation goes through IDataErrorInfo:
 * the indexer checks every required field on each query, sets IsValid for the whole record and
 * returns a message only for the queried column. The view model enables saving from IsValid and
 * refuses deletion once IdParcella is set.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace MovimentiParcellazione.Model
{
    public class Movimentiparcellazione : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
                }

        short idazienda;
        public short IdAzienda {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
                }

        int idservizio;
        public int IdServizio {
            get { return idservizio; }
            set
            {
                // Each assignment compares the new id with the previous one and stores the result
                // in swNuovoServizio, which the movement window reads when a service is picked.
                int oldidservizio = idservizio;
                idservizio = value;
                swNuovoServizio = idservizio == oldidservizio;
                OnPropertyChanged("IdServizio");
            }
                }

        int? idtecnico;
        public int? IdTecnico {
            get { return idtecnico; }
            set
            {
                idtecnico = value;
                OnPropertyChanged("IdTecnico");
            }
                }

        int quantita;
        public int Quantita {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
                // Totale has no setter, so its change is announced here; Valore does the same.
                OnPropertyChanged("Totale");
            }
        }

        decimal? valore;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Valore {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
                OnPropertyChanged("Totale");
            }
                }

        short idcliente;
        public short IdCliente {
            get { return idcliente; }
            set
            {
                idcliente = value;
                OnPropertyChanged("IdCliente");
            }
                }

        DateTime data;
        public DateTime Data {
            get { return data; }
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
                }


        /// <summary>
        /// Computed as Valore times Quantita, and null while Valore is null. Example: Valore 12.50
        /// and Quantita 3 give 37.50.
        /// </summary>
        public decimal? Totale
        {
            get
            {
                decimal? quantitacorrente = Valore;
                decimal quantita = (decimal)Quantita;
                return quantitacorrente * quantita;
            }
        }

        /// <summary>
        /// A non-null value means the movement already belongs to a parcel; the view model's
        /// swModifica then turns false and deletion is refused.
        /// </summary>
        int? idparcella;
        public int? IdParcella {
            get { return idparcella; }
            set
            {
                idparcella = value;
                OnPropertyChanged("IdParcella");
            }
                }

        /// <summary>
        /// Set to true by the view model for movements created from the screen.
        /// </summary>
        bool swmanuale;
        public bool swManuale {
            get { return swmanuale; }
            set
            {
                swmanuale = value;
                OnPropertyChanged("swManuale");
            }
                }

        string descrizione;
        public string Descrizione {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        
        bool swnuovoservizio;
        public bool swNuovoServizio {
            get { return swnuovoservizio; }
            set
            {
                swnuovoservizio = value;
                OnPropertyChanged("swNuovoServizio");
            }
        }

        /// <summary>
        /// No object-level error is ever reported; only the per-column messages from the indexer
        /// are used.
        /// </summary>
        public string Error
        {
            get {
                return null;
            }
        }
        public string this[string columnName]
        {
            get
            {
                // IsValid starts true and any failed check below clears it, whatever columnName
                // is. Example: with IdServizio 0 and columnName "Quantita" holding 5, the result
                // is null but IsValid is false, which keeps the save command disabled.
                IsValid = true;
                string lblErrore = "Campo obbligatorio";
                string esito = null;
                // Zero counts as missing for the numeric ids and for the quantity, so a quantity
                // of 0 is rejected.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda") esito = lblErrore;
                }
                if (IdServizio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizio") esito = lblErrore;
                }
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita") esito = lblErrore;
                }
                if (IdCliente == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCliente") esito = lblErrore;
                }
                // A DateTime left at bridator default value counts as missing.
                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data") esito = lblErrore;
                }

                return esito;
            }
        }
    }
}
