/*
 * Office record bound to the screen, with change notification on each property and per-field
 * validation through IDataErrorInfo. Every setter stores the value and then calls
 * OnPropertyChanged with the property's name. The indexer recomputes IsValid over all required
 * fields each time a column is queried.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace SediEnti.Model
{
    public class SediEnti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string codiceente;
        public string CodiceEnte {
            get { return codiceente; }
            set { codiceente = value; OnPropertyChanged("CodiceEnte"); }
        }

        private string codice;
        /// <summary>
        /// LunghezzaMax marks maximum lengths: 5 here, 30 for Descrizione and Indirizzo, and 4 for
        /// IdComune.
        /// </summary>
        [LunghezzaMax(5)]
        public string Codice {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private string descrizione;
        [LunghezzaMax(30)]
        public string Descrizione {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private string idcomune;
        [LunghezzaMax(4)]
        public string IdComune {
            get { return idcomune; }
            set { idcomune = value; OnPropertyChanged("IdComune"); }
        }

        private string descrizioneComune;
        public string DescrizioneComune {
            get { return descrizioneComune; }
            set { descrizioneComune = value; OnPropertyChanged("DescrizioneComune"); }
        }

        private string provinciaComune;
        public string ProvinciaComune {
            get { return provinciaComune; }
            set { provinciaComune = value; OnPropertyChanged("ProvinciaComune"); }
        }

        private string indirizzo;
        [LunghezzaMax(30)] 
        public string Indirizzo {
            get { return indirizzo; }
            set { this.indirizzo = value; OnPropertyChanged("Indirizzo"); }
        }

        /// <summary>
        /// The object-level error is always null; only the indexer reports errors.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Checks all five required fields on every call. IsValid ends false if any of them is
        /// missing, but the message is returned only for the asked column. Example: with Codice
        /// empty and Descrizione filled, asking for "Descrizione" returns null, yet IsValid is
        /// false.
        /// </summary>
        public string this[string columnName]
        {
            get {
                this.IsValid = true;

                string errore = "Campo obbligatorio";
                string risultato = null;               

                // An Id of 0 counts as missing.
                if (Id == 0) {
                    IsValid = false;
                    if (columnName == "Id")
                        risultato = errore;
                }
                if (String.IsNullOrEmpty(CodiceEnte)) {
                    IsValid = false;
                    if (columnName == "CodiceEnte")
                        risultato = errore;
                }
                if (String.IsNullOrEmpty(Codice)) {
                    IsValid = false;
                    if (columnName == "Codice")
                        risultato = errore;
                }
                if (String.IsNullOrEmpty(Descrizione)) {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        risultato = errore;
                }
                if (String.IsNullOrEmpty(IdComune)) {
                    IsValid = false;
                    if (columnName == "IdComune")
                        risultato = errore;
                }
                return risultato;
            }
        }
    }
}
