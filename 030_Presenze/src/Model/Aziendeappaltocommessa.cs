/*
 * Bindable record whose setters store the value and then raise a change notification under the
 * property's own name, so bound views refresh. Validation is reported through IDataErrorInfo: only
 * IdAziendaAppalto and Descrizione are checked as required, and each query also recomputes the
 * inherited IsValid flag for the whole record.
 */
using System;
using Libreria;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using Key = System.ComponentModel.DataAnnotations.KeyAttribute;

namespace Presenze.Model
{
    public class Aziendeappaltocommessa : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idaziendaappalto;
        /// <summary>
        /// Zero is treated as not set by the validation indexer, so a record left with
        /// IdAziendaAppalto 0 is invalid.
        /// </summary>
        public int IdAziendaAppalto
        {
            get { return idaziendaappalto; }
            set
            {
                idaziendaappalto = value;
                OnPropertyChanged("IdAziendaAppalto");
            }
        }

        private string descrizione;
        /// <summary>
        /// Required: a null or empty value fails validation with the "Campo obbligatorio" message.
        /// </summary>
        [LunghezzaMax(100)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private int? idaziendeenti;
        public int? IdAziendeEnti
        {
            get { return idaziendeenti; }
            set
            {
                idaziendeenti = value;
                OnPropertyChanged("IdAziendeEnti");
            }
        }

        private string cecodicecassa;
        [LunghezzaMax(10)]
        public string CECodiceCassa
        {
            get { return cecodicecassa; }
            set
            {
                cecodicecassa = value;
                OnPropertyChanged("CECodiceCassa");
            }
        }

        private string situazione;
        [LunghezzaMax(1)]
        public string Situazione
        {
            get { return situazione; }
            set
            {
                situazione = value;
                OnPropertyChanged("Situazione");
            }
        }

        private DateTime? situazionedata;
        public DateTime? SituazioneData
        {
            get { return situazionedata; }
            set
            {
                situazionedata = value;
                OnPropertyChanged("SituazioneData");
            }
        }

        private string attivitafino2007;
        [LunghezzaMax(2)]
        public string AttivitaFino2007
        {
            get { return attivitafino2007; }
            set
            {
                attivitafino2007 = value;
                OnPropertyChanged("AttivitaFino2007");
            }
        }

        private string attivitada2007;
        [LunghezzaMax(2)]
        public string AttivitaDa2007
        {
            get { return attivitada2007; }
            set
            {
                attivitada2007 = value;
                OnPropertyChanged("AttivitaDa2007");
            }
        }

        private bool? trasferta;
        [CifreIntere(1)]
        public bool? Trasferta
        {
            get { return trasferta; }
            set
            {
                trasferta = value;
                OnPropertyChanged("Trasferta");
            }
        }

        private bool? subappalto;
        [CifreIntere(1)]
        public bool? Subappalto
        {
            get { return subappalto; }
            set
            {
                subappalto = value;
                OnPropertyChanged("Subappalto");
            }
        }

        private bool? interinale;
        public bool? Interinale
        {
            get { return interinale; }
            set
            {
                interinale = value;
                OnPropertyChanged("Interinale");
            }
        }

        private int? cantiere;
        public int? Cantiere
        {
            get { return cantiere; }
            set
            {
                cantiere = value;
                OnPropertyChanged("Cantiere");
            }
        }

        private byte? codicecantiere;
        public byte? CodiceCantiere
        {
            get { return codicecantiere; }
            set
            {
                codicecantiere = value;
                OnPropertyChanged("CodiceCantiere");
            }
        }

        private string codiceidentificativomut;
        [LunghezzaMax(15)]
        public string CodiceIdentificativoMUT
        {
            get { return codiceidentificativomut; }
            set
            {
                codiceidentificativomut = value;
                OnPropertyChanged("CodiceIdentificativoMUT");
            }
        }

        private string codice;
        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Always null: no object-level error is reported; errors come only per column through the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return (null); }
        }

        /// <summary>
        /// Called by the binding engine with a property name; it checks every required field each
        /// time but returns the message only for the one asked about. With IdAziendaAppalto 0 and
        /// Descrizione "x", asking for Descrizione returns null yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first, then cleared by any failing check, so after any query IsValid
                // reflects both required fields, not just columnName.
                IsValid = true;
                string sErrore = "Campo obbligatorio";

                string Result = null;

                if (this.IdAziendaAppalto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziendaAppalto")
                        Result = sErrore;
                }

                if (string.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        Result = sErrore;
                }

                // Null means no error for this column; every property other than the two checked
                // always gets null.
                return Result;
            }
        }
    }
}
